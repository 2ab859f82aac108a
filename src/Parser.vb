''' <summary>
''' Prepares Chinese verse text for a Chinese voice.
''' </summary>
Public Class Parser
    ''' <summary>
    ''' Drops the marks that a voice would read out or stumble on, the brackets 〔 〕 and the dot ‧,
    ''' and returns plain text.
    ''' </summary>
    Public Shared Function PostProcess(ByVal text As String) As String
        Return text.Replace("〔", "").Replace("〕", "").Replace("‧", "")
    End Function
End Class
