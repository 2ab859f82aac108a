Imports System.Threading.Tasks

''' <summary>
''' Reading Genesis 1 aloud through the speech window.
''' </summary>
Public Class SpeechTests
    ''' <summary>
    ''' Counts the .wav files in the speech folder, taking one new file as one verse read. The
    ''' folder is created first so the count starts at zero instead of throwing
    ''' DirectoryNotFoundException.
    ''' </summary>
    Private Shared Function Spoken() As Integer
        IO.Directory.CreateDirectory(InFolder("speech"))
        Return IO.Directory.GetFiles(InFolder("speech"), "*.wav").Length
    End Function

    ''' <summary>
    ''' Genesis 1 shown and TTS pressed; picks the voice whose name holds voice and, if given, the last verse.
    ''' </summary>
    Private Shared Sub OpenSpeech(ByVal voice As String, ByVal lastVerse As String)
        StartProgram()
        ' Set before TTS is pressed so that the voice list holds the two voices the first test
        ' expects.
        DBTier.OSVersion = "Windows XP"
        Run(Sub()
                Forms.Browser.btnSpeak.PerformClick()
                Dim speak As speakVerses = Forms.speakVerses
                ' First throws if no listed voice contains the text, so a missing voice fails the
                ' test here rather than reading with another voice.
                speak.cboVoice.SelectedItem = speak.cboVoice.Items.Cast(Of String)().First(Function(v) v.Contains(voice))
                ' With Nothing, the To box keeps its default, which is the chapter's last verse
                ' (31 for Genesis 1, as the first test checks).
                If lastVerse IsNot Nothing Then speak.txtTo.Text = lastVerse
            End Sub)
    End Sub

    <Fact>
    Public Sub TtsOpensTheSpeechWindowForGenesisOne()
        OpenSpeech("English", Nothing)
        Run(Sub()
                Dim speak As speakVerses = Forms.speakVerses
                Assert.True(speak.Visible)
                Assert.Equal({"Microsoft Chinese Mandarin (espeak-ng cmn)", "Microsoft English (espeak-ng en-us)"}, speak.cboVoice.Items.Cast(Of String)())
                Assert.Equal(("1", "31", "Genesis 1"), (speak.txtFrom.Text, speak.txtTo.Text, speak.lblBookChap.Text))
                ' Another voice picked with the From box emptied.
                speak.txtFrom.Text = ""
                ' Index 0 is the Chinese voice in the list above. Choosing it with an empty From
                ' box is expected to leave the engine flag at 1.
                speak.cboVoice.SelectedIndex = 0
                Assert.Equal(1, DBTier.cTTSEngineFlag)
            End Sub)
    End Sub

    <Fact>
    Public Sub PlayReadsEachVerseFromToTo()
        ' Each voice reads verses 1 to 3, so three new files are expected, and the verse box ends
        ' on verse 3 in that voice's language.
        For Each voice As String In New String() {"English", "Chinese"}
            OpenSpeech(voice, "3")
            Dim before As Integer = Spoken()
            ' The count is read as soon as the click returns, so this relies on Play not returning
            ' before its last verse is written.
            Run(Sub() Forms.speakVerses.btnPlay.PerformClick())
            Assert.Equal(before + 3, Spoken())
            Run(Sub()
                    Assert.True(Forms.speakVerses.btnPlay.Enabled)
                    Assert.Equal(If(voice = "English", " And God said, Let there be light: and there was light.", " 神说：要有光，就有了光。"), Forms.speakVerses.rtbVerseSpeak.Text)
                End Sub)
        Next
        ' Where the system is neither XP nor Vista, as under Mono, the list is empty and the engine's
        ' default voice reads.
        StartProgram()
        Run(Sub()
                Forms.Browser.btnSpeak.PerformClick()
                Assert.Empty(Forms.speakVerses.cboVoice.Items)
                ' With To set to 1, only verse 1 is read, giving one new file.
                Forms.speakVerses.txtTo.Text = "1"
            End Sub)
        Dim beforeDefault As Integer = Spoken()
        Run(Sub() Forms.speakVerses.btnPlay.PerformClick())
        Assert.Equal(beforeDefault + 1, Spoken())
        Run(Sub() Assert.True(Forms.speakVerses.btnPlay.Enabled))
    End Sub

    <Fact>
    Public Sub PauseHoldsTheNextVerseUntilResumeAndStopEndsTheReading()
        OpenSpeech("English", "5")
        Dim before As Integer = Spoken()
        ' Play is clicked from a pool thread so the test thread stays free to press Pause and Stop
        ' during the reading; the task ends when the click returns.
        Dim play As Task = Task.Run(Sub() Run(Sub() Forms.speakVerses.btnPlay.PerformClick()))
        Run(Sub() Forms.speakVerses.btnPause.PerformClick())
        ' Three seconds of pause must leave only the first verse written and versePlay at 1.
        Threading.Thread.Sleep(3000)
        Assert.Equal((before + 1, 1), (Spoken(), DBTier.versePlay))
        Run(Sub() Forms.speakVerses.btnPause.PerformClick())
        ' Waits for the second verse after the resume; there is no timeout, so a reading that
        ' never resumes hangs here.
        Do While Spoken() < before + 2
            Threading.Thread.Sleep(50)
        Loop
        Run(Sub() Forms.speakVerses.btnStop.PerformClick())
        ' Wait returns False if the Play click has not returned within five seconds of Stop.
        Assert.True(play.Wait(5000))
        Assert.Equal(before + 2, Spoken())
        Run(Sub() Assert.True(Forms.speakVerses.btnPlay.Enabled And Forms.speakVerses.txtFrom.Enabled))
    End Sub

    <Fact>
    Public Sub TheFreeEditionSpeaksNoOtherChapterAndNoSelection()
        OpenSpeech("English", "3")
        ' A selection in the verse box is enough for Play to refuse, even within Genesis 1.
        Run(Sub() Forms.speakVerses.rtbVerseSpeak.Select(1, 3))
        Assert.Equal("Not supported in FREE edition!", RunDismissing(Sub() Forms.speakVerses.btnPlay.PerformClick()))
        Run(Sub()
                Forms.speakVerses.Close()
                ' Next moves the main window to Genesis 2, so TTS is asked for a second chapter.
                Forms.Browser.tsbNext.PerformClick()
            End Sub)
        Assert.Equal("Only 1 chapter of TTS available for FREE edition!", RunDismissing(Sub() Forms.Browser.btnSpeak.PerformClick()))
        Run(Sub() Assert.False(Application.OpenForms.Cast(Of Form)().Any(Function(f) TypeOf f Is speakVerses)))
    End Sub
End Class
