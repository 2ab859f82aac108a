Imports System.Data.OleDb
Public Class speakVerses
    ''' <summary>
    ''' Created once in Load and used by every speaking, pausing and stopping handler. Stop and
    ''' Pause check it for Nothing before use.
    ''' </summary>
    Private WithEvents m_voice As VoiceHelper
    ''' <summary>
    ''' Stops speech first, then saves the chosen voice name and both bar positions into the shared
    ''' settings that Load reads back the next time the form opens.
    ''' </summary>
    Private Sub speakVerses_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Call btnStop_Click(sender, e)
        SpkEngineStr = cboVoice.Text
        ttsSpeed = hsSpeed.Value
        ttsPitch = hsPitch.Value

    End Sub
    ''' <summary>
    ''' Builds the voice list and restores the saved settings, then reads the verse range from
    ''' inVerseIDmax. That last part sits outside the Try, so it runs even when no speech engine
    ''' could be set up.
    ''' </summary>
    Private Sub speakVerses_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            m_voice = New VoiceHelper()
            ' The bars reach -10 to 10 for speed and 0 to 10 for pitch, as each stops at Maximum less
            ' LargeChange plus 1. A value outside Minimum to Maximum makes the setter throw, and the
            ' Catch below then shows the no-speech message.
            hsSpeed.Value = ttsSpeed
            hsPitch.Value = ttsPitch

            ' The list is filled here only so the names can be filtered and sorted. It is cleared
            ' and refilled below.
            cboVoice.Items.AddRange(m_voice.Voices.ToArray)
            Dim cboVoiceCount As Integer = cboVoice.Items.Count
            Dim k As Integer
            Dim i As Integer
            Dim j As Integer = 0
            ' VoiceEngine starts with one empty slot and grows by one for each matching voice.
            ' After the loop it holds exactly j names, or a single Nothing when j is 0, which the
            ' add loops below skip.
            Dim VoiceEngine() As String = New String(0) {}
            For i = 0 To cboVoiceCount - 1
                ' Only voices whose names contain Microsoft, in any letter case, are kept.
                k = InStr(1, cboVoice.Items.Item(i), "Microsoft", CompareMethod.Text)
                If k > 0 Then
                    ReDim Preserve VoiceEngine(j)
                    VoiceEngine(j) = cboVoice.Items.Item(i)
                    j = j + 1
                End If
            Next
            Array.Sort(VoiceEngine)

            cboVoice.Items.Clear()
            ' On Windows XP every kept voice is listed, and on Vista those with Mary or Mike in
            ' the name are left out. On any other OSVersion the list stays empty.
            If OSVersion = "Windows XP" Then
                For i = 0 To j - 1
                    cboVoice.Items.Add(VoiceEngine(i))
                Next i
            ElseIf OSVersion = "Windows Vista" Then
                For i = 0 To j - 1
                    If InStr(1, VoiceEngine(i), "Mary", CompareMethod.Text) = 0 And InStr(1, VoiceEngine(i), "Mike", CompareMethod.Text) = 0 Then
                        cboVoice.Items.Add(VoiceEngine(i))
                    End If
                Next i
            End If

            ' The saved voice name is restored as text. A name containing Chinese sets
            ' cTTSEngineFlag to 1, which makes getVerse read the VerseS column and makes Play pass
            ' the text through Parser.PostProcess.
            cboVoice.Text = SpkEngineStr
            Dim a As String
            Dim i3 As Integer
            a = SpkEngineStr
            i3 = InStr(1, a, "Chinese", CompareMethod.Text)
            If i3 > 0 Then
                cTTSEngineFlag = 1
            Else
                cTTSEngineFlag = 0
            End If
        Catch ex As Exception
            MsgBox("No Speech installed!")
        End Try

        ' inVerseIDmax is split from the right: all but the last six characters, then three
        ' characters, then the last three. For 1003016 that gives 1, 3 and 16, so the label shows
        ' the book name for 1 followed by 3, the range is 1 to 16, and maxVerse is 16.
        Dim cvNbrMax As Integer = CType(Mid(inVerseIDmax, 1, Len(inVerseIDmax) - 6), Integer)
        Dim BookNameMax As String = BookMarks.cvtoBookName(cvNbrMax)
        Dim startVNbrMax As Integer = CType(Mid(inVerseIDmax, Len(inVerseIDmax) - 5, 3), Integer)
        bookChapVerse = BookNameMax & " " & startVNbrMax
        lblBookChap.Text = bookChapVerse
        txtFrom.Text = "1"
        Dim endVNbr As Integer = (CType(Mid(inVerseIDmax, Len(inVerseIDmax) - 2, 3), Integer))
        txtTo.Text = endVNbr
        maxVerse = endVNbr
    End Sub

    ''' <summary>
    ''' Locks the inputs and clamps the From and To boxes to 1 through maxVerse. It then speaks the
    ''' verse at versePlay until versePlay passes verseEnd, and btnStop_Click unlocks the inputs
    ''' again.
    ''' </summary>
    Private Sub btnPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlay.Click
        cboVoice.Enabled = False
        btnPlay.Enabled = False
        txtTo.Enabled = False
        txtFrom.Enabled = False
        hsSpeed.Enabled = False
        hsPitch.Enabled = False
        Dim selPhrase As String
        selPhrase = rtbVerseSpeak.SelectedText
        ' A selection of a single space counts as no selection.
        If selPhrase = " " Then selPhrase = ""
        If selPhrase <> "" Then
            MsgBox("Not supported in FREE edition!")
            Exit Sub
        End If

        rtbVerseSpeak.SelectionColor = Color.Black
        rtbVerseSpeak.SelectionBackColor = Color.White
        selPhraseFlag = 0

        ' A non-numeric or non-positive From becomes 1, and one above maxVerse becomes maxVerse.
        ' For To, the first two cases become maxVerse instead.
        If Not IsNumeric(txtFrom.Text) Then txtFrom.Text = "1"
        If CType(txtFrom.Text, Integer) <= 0 Then txtFrom.Text = "1"
        versePlay = CType(txtFrom.Text, Integer)
        Dim oldStr As String
        oldStr = ""
        Dim verseStart As Integer
        verseStart = CType(txtFrom.Text, Integer)
        If verseStart > maxVerse Then
            txtFrom.Text = maxVerse
            verseStart = CType(txtFrom.Text, Integer)
        End If
        If Not IsNumeric(txtTo.Text) Then txtTo.Text = maxVerse
        If CType(txtTo.Text, Integer) <= 0 Then txtTo.Text = maxVerse
        Dim verseEnd As Integer
        verseEnd = CType(txtTo.Text, Integer)
        If verseEnd > maxVerse Then
            txtTo.Text = maxVerse
            verseEnd = CType(txtTo.Text, Integer)
        End If

        ' The loop ends only once versePlay exceeds verseEnd. Nothing in this method changes
        ' versePlay, so while it holds the same verse the text matches oldStr and is not spoken
        ' again.
        Do While versePlay <= verseEnd
            lblBookChap.Text = bookChapVerse & ":" & versePlay
            ' DoEvents lets Stop, Pause and other clicks run while the loop is busy.
            Application.DoEvents()
            If versePlay > verseEnd Then
                Call btnStop_Click(sender, e)
                Exit Sub
            End If
            m_voice.Pitch = hsPitch.Value
            m_voice.Speed = hsSpeed.Value
            ' Voice, speed and pitch are applied again for every verse, so changes made before
            ' Play take effect.
            ' With no voice in the list, Text is empty and the engine's default voice speaks.
            m_voice.SetVoice(cboVoice.Text)
            getVerse(versePlay)
            Dim txtToPlay, txtMod, txtSapied As String
            ' Both engine kinds prefix a space, so txtToPlay is never empty. Only the Chinese
            ' engine's text goes through Parser.PostProcess before SAPIfy.
            If cTTSEngineFlag = 1 Then
                txtToPlay = " " & rtbVerseSpeak.Text
            Else
                txtToPlay = " " & rtbVerseSpeak.Text
            End If
            If txtToPlay > "" Then
                If cTTSEngineFlag = 0 Then
                    txtSapied = m_voice.SAPIfy(txtToPlay)
                Else
                    txtMod = Parser.PostProcess(txtToPlay)
                    txtSapied = m_voice.SAPIfy(txtMod)
                End If
            Else
                txtSapied = "<silence msec=""250""/>"
            End If
            ' Text equal to the verse spoken last is skipped, so repeated passes over one verse
            ' say it only once.
            If txtToPlay <> oldStr And versePlay <= verseEnd Then
                m_voice.Speak(txtSapied, 1, True)
            End If
            oldStr = txtToPlay
        Loop
    End Sub

    ''' <summary>
    ''' Loads one verse into rtbVerseSpeak. The ID is inVerseIDmin with its last three characters
    ''' replaced by the verse number padded to three digits, so inVerseIDmin 1003001 with verse 7
    ''' looks up 1003007.
    ''' </summary>
    Sub getVerse(ByVal startVNbr As Integer)
        Dim con As OleDbConnection
        Dim cmd As OleDbCommand
        Dim rdr As OleDbDataReader
        Dim sqlStr As String
        Dim sqlSelect As String
        Dim verseThere As String
        Dim verseS As String
        Dim tmpStartVNbr As String
        tmpStartVNbr = ""
        ' Numbers of four or more digits match no branch and leave the suffix empty.
        If Len(CStr(startVNbr)) = 1 Then
            tmpStartVNbr = "00" & startVNbr
        ElseIf Len(CStr(startVNbr)) = 2 Then
            tmpStartVNbr = "0" & startVNbr
        ElseIf Len(CStr(startVNbr)) = 3 Then
            tmpStartVNbr = startVNbr
        End If
        sqlStr = Mid(inVerseIDmin, 1, Len(inVerseIDmin) - 3) & tmpStartVNbr

        sqlSelect = "SELECT VerseID, VerseS, KJV FROM CUVPY WHERE VerseID=?"

        cmd = New OleDbCommand(sqlSelect)
        ' The ID is passed as a Long parameter rather than joined into the SQL text.
        cmd.Parameters.AddWithValue("VerseID", CLng(sqlStr))
        con = New OleDbConnection(connectionString)
        con.Open()
        cmd.Connection = con
        rdr = cmd.ExecuteReader(CommandBehavior.SingleResult)
        ' Column 1, VerseS, is shown for the Chinese engine and column 2, KJV, otherwise, each
        ' behind a leading space. If no row matches, the box keeps its previous text.
        Do While rdr.Read()
            verseThere = rdr.GetString(2)
            verseS = rdr.GetString(1)
            If cTTSEngineFlag = 1 Then
                rtbVerseSpeak.Text = " " & verseS
            Else
                rtbVerseSpeak.Text = " " & verseThere
            End If
        Loop
        con.Close()
    End Sub

    Private Sub btnPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPause.Click
        ' The button text shows the next action. Without a voice, as when Load could not create
        ' one, there is nothing to pause.
        If m_voice Is Nothing Then Exit Sub
        ' pauseFlag keeps the state between clicks: 0 while speaking, 1 while paused.
        If pauseFlag = 0 Then
            pauseFlag = 1
            btnPause.Text = "Resume"
            m_voice.PauseSpeaking()
        Else
            pauseFlag = 0
            btnPause.Text = "Pause"
            m_voice.ResumeSpeaking()
        End If

    End Sub

    ''' <summary>
    ''' Public, and called by FormClosing and Play as well as by the button. It unlocks every input
    ''' that Play locks.
    ''' </summary>
    Public Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        cboVoice.Enabled = True
        btnPlay.Enabled = True
        txtTo.Enabled = True
        txtFrom.Enabled = True
        hsSpeed.Enabled = True
        hsPitch.Enabled = True
        ' m_voice stays Nothing when Load could not create it.
        If m_voice IsNot Nothing Then m_voice.StopSpeaking()
    End Sub


    ''' <summary>
    ''' Any key re-enables Play. On Return the box is clamped as Play clamps it, with non-numeric or
    ''' non-positive values and values above maxVerse all becoming maxVerse.
    ''' </summary>
    Private Sub txtTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTo.KeyPress
        btnPlay.Enabled = True
        If e.KeyChar = Chr(Keys.Return) Then
            If Not IsNumeric(txtTo.Text) Then
                txtTo.Text = maxVerse
            End If
            If CType(txtTo.Text, Integer) <= 0 Then txtTo.Text = maxVerse
            Dim verseTo As Integer
            verseTo = CType(txtTo.Text, Integer)
            If verseTo > maxVerse Then
                txtTo.Text = maxVerse
                verseTo = CType(txtTo.Text, Integer)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Every key press resets the first character's colors and re-enables Play. On Return the From
    ''' box is clamped to 1 through maxVerse, versePlay is set to it, and that verse is loaded with
    ''' the same lookup getVerse uses.
    ''' </summary>
    Private Sub txtFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFrom.KeyPress
        Dim con As OleDbConnection
        Dim cmd As OleDbCommand
        Dim rdr As OleDbDataReader
        Dim sqlStr As String
        Dim sqlSelect As String
        Dim verseThere As String
        Dim verseS As String
        rtbVerseSpeak.SelectionStart = 0
        rtbVerseSpeak.SelectionLength = 1
        rtbVerseSpeak.SelectionColor = Color.Black
        rtbVerseSpeak.SelectionBackColor = Color.White
        btnPlay.Enabled = True
        Dim tmpStartVNbr2 As String
        Dim startVNbr As Integer
        tmpStartVNbr2 = ""
        If e.KeyChar = Chr(Keys.Return) Then
            If Not IsNumeric(txtFrom.Text) Then
                txtFrom.Text = "1"
            End If
            If CType(txtFrom.Text, Integer) <= 0 Then txtFrom.Text = "1"
            startVNbr = CType(txtFrom.Text, Integer)
            If startVNbr > maxVerse Then
                txtFrom.Text = maxVerse
                startVNbr = CType(txtFrom.Text, Integer)
            End If
            versePlay = startVNbr

            If Len(CStr(startVNbr)) = 1 Then
                tmpStartVNbr2 = "00" & startVNbr
            ElseIf Len(CStr(startVNbr)) = 2 Then
                tmpStartVNbr2 = "0" & startVNbr
            ElseIf Len(CStr(startVNbr)) = 3 Then
                tmpStartVNbr2 = startVNbr
            End If
            sqlStr = Mid(inVerseIDmin, 1, Len(inVerseIDmin) - 3) & tmpStartVNbr2
            sqlSelect = "SELECT VerseID, VerseS, KJV FROM CUVPY WHERE VerseID=?"
            cmd = New OleDbCommand(sqlSelect)
            cmd.Parameters.AddWithValue("VerseID", CLng(sqlStr))
            con = New OleDbConnection(connectionString)
            con.Open()
            cmd.Connection = con
            rdr = cmd.ExecuteReader(CommandBehavior.SingleResult)
            Do While rdr.Read()
                verseThere = rdr.GetString(2)
                verseS = rdr.GetString(1)
                If cTTSEngineFlag = 1 Then
                    rtbVerseSpeak.Text = " " & verseS
                Else
                    rtbVerseSpeak.Text = " " & verseThere
                End If
            Loop
            con.Close()
        End If
    End Sub


    ''' <summary>
    ''' The flag is set before the verse is reloaded, so getVerse picks the column that matches the
    ''' new voice. The voice itself is switched last.
    ''' </summary>
    Private Sub cboVoice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboVoice.SelectedIndexChanged
        Dim a As String
        Dim i As Integer
        a = cboVoice.SelectedItem.ToString
        i = InStr(1, a, "Chinese", CompareMethod.Text)
        If i > 0 Then
            cTTSEngineFlag = 1
        Else : cTTSEngineFlag = 0
        End If
        ' Val reads an empty or non-numeric From box as 0, which matches no verse.
        getVerse(Val(txtFrom.Text))
        m_voice.SetVoice(cboVoice.SelectedItem.ToString)
    End Sub


    ''' <summary>
    ''' The bar value reaches the voice only when the pointer leaves the bar. Play also applies both
    ''' bars again before each verse.
    ''' </summary>
    Private Sub hsSpeed_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsSpeed.MouseLeave
        m_voice.Speed = hsSpeed.Value
    End Sub


    ''' <summary>
    ''' Pitch follows the same rule as speed: it is applied on leaving the bar and again by Play for
    ''' each verse.
    ''' </summary>
    Private Sub hsPitch_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsPitch.MouseLeave
        m_voice.Pitch = hsPitch.Value
    End Sub

End Class
