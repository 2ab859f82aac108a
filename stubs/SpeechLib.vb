' Stand-in for SpeechLib, the COM library of Windows' speech API (SAPI), which can't be had here.
' Only what VoiceHelper calls. It speaks through Debian's espeak-ng: each Speak writes the text of
' its SAPI XML as a numbered WAV file into the folder "speech" beside the program, and raises
' EndStream on the thread that made the voice once espeak-ng has finished.
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Threading

Namespace Global.SpeechLib

    Public Enum SpeechVoiceSpeakFlags
        SVSFDefault = 0
        SVSFlagsAsync = 1
        SVSFPurgeBeforeSpeak = 2
        SVSFIsXML = 8
    End Enum

    Public Class SpObjectToken
        Private ReadOnly m_description As String
        Friend ReadOnly EspeakVoice As String

        Friend Sub New(ByVal description As String, ByVal espeakVoice As String)
            m_description = description
            Me.EspeakVoice = espeakVoice
        End Sub

        Public Function GetDescription(Optional ByVal Locale As Integer = 0) As String
            Return m_description
        End Function
    End Class

    Public Class SpVoice
        Public Event EndStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object)

        ''' <summary>
        ''' GetVoices always hands back these two fixed tokens, whereas SAPI's GetVoices lists the
        ''' voices installed on the machine.
        ''' </summary>
        Private Shared ReadOnly m_voices As New List(Of SpObjectToken) From { _
            New SpObjectToken("Microsoft English (espeak-ng en-us)", "en-us"), _
            New SpObjectToken("Microsoft Chinese Mandarin (espeak-ng cmn)", "cmn")}

        Public Voice As SpObjectToken = m_voices(0)
        Public Rate As Integer

        Private ReadOnly m_context As SynchronizationContext = SynchronizationContext.Current
        Private ReadOnly m_running As New List(Of Process)
        Private ReadOnly m_held As New List(Of Integer)
        Private m_paused As Boolean
        Private m_stream As Integer

        Public Function GetVoices() As List(Of SpObjectToken)
            Return m_voices
        End Function

        Public Function Speak(ByVal Text As String, Optional ByVal Flags As SpeechVoiceSpeakFlags = 0) As Integer
            If (Flags And SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak) <> 0 Then
                ' A purge ends the running speech at once; it raises no EndStream.
                SyncLock m_running
                    For Each p As Process In m_running
                        p.EnableRaisingEvents = False
                        If Not p.HasExited Then p.Kill()
                    Next
                    m_running.Clear()
                    m_held.Clear()
                End SyncLock
            End If
            Dim plain As String = Text
            Dim pitch As Integer = 0
            If (Flags And SpeechVoiceSpeakFlags.SVSFIsXML) <> 0 Then
                Dim m As Match = Regex.Match(Text, "absmiddle=""(-?\d+)""")
                If m.Success Then pitch = CInt(m.Groups(1).Value)
                ' Only the absmiddle pitch is read from the XML, and every other tag becomes a
                ' space, whereas SAPI also acts on its other XML tags, such as rate, volume and
                ' silence.
                plain = System.Net.WebUtility.HtmlDecode(Regex.Replace(Text, "<[^>]*>", " "))
            End If
            If plain.Trim() = "" Then Return m_stream

            m_stream = m_stream + 1
            Dim stream As Integer = m_stream
            Dim folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "speech")
            Directory.CreateDirectory(folder)
            Dim wavFile As String = Path.Combine(folder, (Directory.GetFiles(folder, "*.wav").Length + 1).ToString("0000") & ".wav")
            Dim info As New ProcessStartInfo("espeak-ng", "-v " & Voice.EspeakVoice & _
                " -s " & CInt(175 * Math.Pow(3, Rate / 10)) & " -p " & (50 + 4 * pitch) & _
                " -w """ & wavFile & """ --stdin")
            info.UseShellExecute = False
            info.RedirectStandardInput = True
            Dim speech As New Process()
            speech.StartInfo = info
            speech.EnableRaisingEvents = True
            AddHandler speech.Exited, Sub() Finished(speech, stream)
            SyncLock m_running
                m_running.Add(speech)
            End SyncLock
            speech.Start()
            speech.StandardInput.Write(plain)
            speech.StandardInput.Close()
            If (Flags And SpeechVoiceSpeakFlags.SVSFlagsAsync) = 0 Then speech.WaitForExit()
            Return stream
        End Function

        Private Sub Finished(ByVal speech As Process, ByVal stream As Integer)
            SyncLock m_running
                If Not m_running.Remove(speech) Then Return
                If m_paused Then
                    m_held.Add(stream)
                    Return
                End If
            End SyncLock
            Raise(stream)
        End Sub

        Private Sub Raise(ByVal stream As Integer)
            If m_context Is Nothing Then
                RaiseEvent EndStream(stream, 0)
            Else
                m_context.Post(Sub(state) RaiseEvent EndStream(stream, 0), Nothing)
            End If
        End Sub

        ''' <summary>
        ''' Holds EndStream back until Resume.
        ''' </summary>
        Public Sub Pause()
            ' Nothing here stops espeak-ng from writing its file, whereas SAPI's Pause halts the
            ' audio output itself.
            m_paused = True
        End Sub

        Public Sub [Resume]()
            Dim held As Integer()
            SyncLock m_running
                m_paused = False
                held = m_held.ToArray()
                m_held.Clear()
            End SyncLock
            For Each stream As Integer In held
                Raise(stream)
            Next
        End Sub
    End Class

End Namespace
