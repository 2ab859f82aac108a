''' <summary>
''' Reads text aloud for speakVerses through SpeechLib's SpVoice. When a spoken text ends, the
''' voice's EndStream event moves DBTier.versePlay on by one, which lets the Play loop go on to the
''' next verse.
''' </summary>
Public Class VoiceHelper
    Private WithEvents m_spVoice As SpeechLib.SpVoice
    Private m_pitch As Integer

    Public Sub New()
        m_spVoice = New SpeechLib.SpVoice()
    End Sub

    ''' <summary>
    ''' The descriptions of the installed voices, as SetVoice takes them.
    ''' </summary>
    Public ReadOnly Property Voices() As List(Of String)
        Get
            Dim names As New List(Of String)
            For Each token As SpeechLib.SpObjectToken In m_spVoice.GetVoices()
                names.Add(token.GetDescription())
            Next
            Return names
        End Get
    End Property

    ''' <summary>
    ''' The SAPI rate, from -10 (slowest) to 10 (fastest).
    ''' </summary>
    Public Property Speed() As Integer
        Get
            Return m_spVoice.Rate
        End Get
        Set(ByVal value As Integer)
            m_spVoice.Rate = value
        End Set
    End Property

    ''' <summary>
    ''' From 0 to 10; SAPIfy writes it into the text as the absolute middle pitch.
    ''' </summary>
    Public Property Pitch() As Integer
        Get
            Return m_pitch
        End Get
        Set(ByVal value As Integer)
            m_pitch = value
        End Set
    End Property

    Public Sub SetVoice(ByVal name As String)
        For Each token As SpeechLib.SpObjectToken In m_spVoice.GetVoices()
            If token.GetDescription() = name Then m_spVoice.Voice = token
        Next
    End Sub

    ''' <summary>
    ''' Returns the text as SAPI XML with the pitch applied.
    ''' </summary>
    Public Function SAPIfy(ByVal text As String) As String
        Return "<pitch absmiddle=""" & m_pitch & """>" & System.Security.SecurityElement.Escape(text) & "</pitch>"
    End Function

    ''' <summary>
    ''' Flags 1 speaks asynchronously; isXml says that the text is SAPI XML.
    ''' </summary>
    Public Sub Speak(ByVal text As String, ByVal flags As Integer, ByVal isXml As Boolean)
        If isXml Then flags = flags Or SpeechLib.SpeechVoiceSpeakFlags.SVSFIsXML
        m_spVoice.Speak(text, flags)
    End Sub

    Public Sub PauseSpeaking()
        m_spVoice.Pause()
    End Sub

    Public Sub ResumeSpeaking()
        m_spVoice.Resume()
    End Sub

    ''' <summary>
    ''' Purges the speech and ends the Play loop by moving versePlay past the chapter's last verse.
    ''' </summary>
    Public Sub StopSpeaking()
        m_spVoice.Speak("", SpeechLib.SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
        DBTier.versePlay = DBTier.maxVerse + 1
    End Sub

    Private Sub m_spVoice_EndStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object) Handles m_spVoice.EndStream
        DBTier.versePlay = DBTier.versePlay + 1
    End Sub
End Class
