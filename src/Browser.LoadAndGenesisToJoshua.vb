Imports System.Xml

Partial Public Class Browser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the paths of the program's files, restores the saved settings, enables the controls and
    ''' shows the chapter that was open last (Genesis 1 the first time).
    ''' </summary>
    Private Sub Browser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The trailing separator lets each file name below be appended directly. Every data file
        ' is looked up next to the executable, not in the working directory.
        Dim appPath As String = My.Application.Info.DirectoryPath & System.IO.Path.DirectorySeparatorChar
        ' The Jet OLE DB provider opens KJVCUVpy.db. showKJV_PY builds its OleDbConnection from
        ' this string, so it must be set before any chapter is shown.
        DBTier.connectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & appPath & "KJVCUVpy.db"
        DBTier.xmlPath = appPath & "WebSites.xml"
        DBTier.xmlBMPath = appPath & "BookMarks.xml"
        DBTier.xmlLSPath = appPath & "InitParams.xml"
        DBTier.helpPath = appPath & "help.htm"
        tempPathString = appPath
        ' The name is stored once at startup. GetOSVersion can return an empty string when no case
        ' matches.
        DBTier.OSVersion = GetOSVersion()

        ' LastStudy is the book number and the chapter as three digits: "43003" is John 3.
        Dim lastStudy As String = getParams()
        ' getParams runs before this call, so the saved settings are already loaded when the
        ' buttons are labelled.
        setBtnLang()

        txtPY.Enabled = True
        txtCW.Enabled = True
        tsbSeekVerses.Enabled = True
        tsbManageBM.Enabled = True
        btnCFont.Enabled = True
        btnKJV.Enabled = True
        btnCUV.Enabled = True
        btnPY.Enabled = True

        ' DBTier.xmlBMPath and DBTier.xmlPath must be set before this call. XmlDocument.Load
        ' throws if either file is missing, which stops the rest of Load.
        AddToolStripButtons()
        ' Mono lays an empty ToolStripTextBox out with no width: the search boxes keep their designed one.
        txtPY.AutoSize = False
        txtPY.TextBox.MinimumSize = txtPY.Size
        txtCW.TextBox.MinimumSize = txtCW.Size

        ' With no saved study, "1001" splits into book "1" and chapter "001". The last three
        ' characters are always the chapter and everything before them is the book.
        If lastStudy = "" Then lastStudy = "1001"
        ' Example: "43003" has length 5, so Mid takes 2 characters, "43". With exactly three
        ' characters the book becomes empty. With fewer, the length is negative and Mid throws.
        DBTier.strBookNr = Mid(lastStudy, 1, Len(lastStudy) - 3)
        ' CInt drops the padding, so "003" shows as 3. DBTier.strChapterNr then receives the
        ' unpadded text.
        ChapterNr.Text = CInt(Mid(lastStudy, Len(lastStudy) - 2))
        DBTier.strChapterNr = ChapterNr.Text
        ' The bookmark buttons use the same order: book and chapter first, then selectButton.
        selectButton(sender, e)
    End Sub

    ''' <summary>
    ''' Rebuilds the side toolbar, ToolStrip3: a button for each saved bookmark, which shows its
    ''' chapter, then a button for each saved web site, which opens it in WebBrowser1.
    ''' </summary>
    Friend Sub AddToolStripButtons()
        ' Clearing first means a second call rebuilds the toolbar instead of adding a second copy
        ' of every button.
        ToolStrip3.Items.Clear()
        ' One XmlDocument is reused. Each Load replaces its content, so the bookmark nodes must be
        ' handled before the web sites file is loaded.
        Dim xmlDoc As New XmlDocument

        xmlDoc.Load(DBTier.xmlBMPath)
        ' Each BookMark needs Book, Chapter and Verse child elements. If one is missing, the
        ' indexer returns Nothing and InnerText throws, which ends the rebuild partway through.
        For Each bookMark As XmlNode In xmlDoc.SelectNodes("/BookMarks/BookMark")
            Dim bookName As String = bookMark("Book").InnerText
            Dim chapter As String = bookMark("Chapter").InnerText
            Dim bookNr As String = ""
            ' All 66 numbers are checked with no early exit, so the last matching name wins. If no
            ' name matches, bookNr stays empty.
            For i As Integer = 1 To 66
                If foundList.cvtoBookName(CStr(i)) = bookName Then bookNr = CStr(i)
            Next
            ' The caption joins book, chapter and verse, for example "Name 3:16". The verse is
            ' used only in the caption.
            Dim tsb As New ToolStripButton(bookName & " " & chapter & ":" & bookMark("Verse").InnerText)
            ' bookNr and chapter are declared inside the loop, so each handler keeps the values of
            ' its own bookmark. The chapter is passed on exactly as stored in the XML, without
            ' padding.
            AddHandler tsb.Click, Sub(s As Object, ev As EventArgs)
                                      DBTier.strBookNr = bookNr
                                      ChapterNr.Text = chapter
                                      DBTier.strChapterNr = chapter
                                      ' The clicked ToolStripButton is passed on as the sender.
                                      selectButton(s, ev)
                                  End Sub
            ToolStrip3.Items.Add(tsb)
        Next

        ' This Load discards the bookmarks document and reads the web sites into the same object.
        xmlDoc.Load(DBTier.xmlPath)
        For Each webSite As XmlNode In xmlDoc.SelectNodes("/WebSites/WebSite")
            ' Each WebSite needs URL and Name children; a missing one throws just as for
            ' bookmarks.
            Dim url As String = webSite("URL").InnerText
            Dim tsb As New ToolStripButton(webSite("Name").InnerText)
            AddHandler tsb.Click, Sub(s As Object, ev As EventArgs)
                                      lvwKJVCUVpy.Hide()
                                      ' New Uri throws UriFormatException when the stored URL is
                                      ' not an absolute URI. The exception is raised on click, not
                                      ' while the toolbar is built.
                                      WebBrowser1.Url = New System.Uri(url)
                                  End Sub
            ToolStrip3.Items.Add(tsb)
        Next
    End Sub

    Private Sub tsbManage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbManage.Click
        Sites.Show()
    End Sub

    ''' <summary>
    ''' Text that is not numeric or is below 1 takes one of the empty branches. Nothing changes in
    ''' that case, and the current view stays on screen.
    ''' </summary>
    Public Sub TSButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton1.Click
        Dim aryMaxVrsNumbers() As String  'Used for Array
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf CDbl(ChapterNr.Text) < 1 Then
        Else
            lblBook.Text = TSButton1.Text
            ' totalChapNbr sets both the upper bound for the chapter check and the size of the
            ' table below.
            strBookNr = "1" : totalChapNbr = 50
            ' A chapter past the end is reset to 1, for example 60 with 50 chapters. strChapterNr
            ' is overwritten from ChapterNr.Text a few lines further down.
            If CDbl(ChapterNr.Text) > totalChapNbr Then  'User declaire chapter too high, move back to ch.1
                ChapterNr.Text = "1" : strChapterNr = 1 : End If
            ' ReDim Preserve on the still-empty array creates indexes 0 to totalChapNbr. Index 0
            ' is never filled, because chapters start at 1.
            ReDim Preserve aryMaxVrsNumbers(totalChapNbr)
            ' Each entry is copied verbatim as the last three characters of inVerseIDmax. Entries
            ' must therefore stay three-character strings to keep the same ID width as the "000"
            ' lower bound.
            aryMaxVrsNumbers(1) = "031"
            aryMaxVrsNumbers(2) = "025"
            aryMaxVrsNumbers(3) = "024"
            aryMaxVrsNumbers(4) = "026"
            aryMaxVrsNumbers(5) = "032"
            aryMaxVrsNumbers(6) = "022"
            aryMaxVrsNumbers(7) = "024"
            aryMaxVrsNumbers(8) = "022"
            aryMaxVrsNumbers(9) = "029"
            aryMaxVrsNumbers(10) = "032"
            aryMaxVrsNumbers(11) = "032"
            aryMaxVrsNumbers(12) = "020"
            aryMaxVrsNumbers(13) = "018"
            aryMaxVrsNumbers(14) = "024"
            aryMaxVrsNumbers(15) = "021"
            aryMaxVrsNumbers(16) = "016"
            aryMaxVrsNumbers(17) = "027"
            aryMaxVrsNumbers(18) = "033"
            aryMaxVrsNumbers(19) = "038"
            aryMaxVrsNumbers(20) = "018"
            aryMaxVrsNumbers(21) = "034"
            aryMaxVrsNumbers(22) = "024"
            aryMaxVrsNumbers(23) = "020"
            aryMaxVrsNumbers(24) = "067"
            aryMaxVrsNumbers(25) = "034"
            aryMaxVrsNumbers(26) = "035"
            aryMaxVrsNumbers(27) = "046"
            aryMaxVrsNumbers(28) = "022"
            aryMaxVrsNumbers(29) = "035"
            aryMaxVrsNumbers(30) = "043"
            aryMaxVrsNumbers(31) = "055"
            aryMaxVrsNumbers(32) = "032"
            aryMaxVrsNumbers(33) = "020"
            aryMaxVrsNumbers(34) = "031"
            aryMaxVrsNumbers(35) = "029"
            aryMaxVrsNumbers(36) = "043"
            aryMaxVrsNumbers(37) = "036"
            aryMaxVrsNumbers(38) = "030"
            aryMaxVrsNumbers(39) = "023"
            aryMaxVrsNumbers(40) = "023"
            aryMaxVrsNumbers(41) = "057"
            aryMaxVrsNumbers(42) = "038"
            aryMaxVrsNumbers(43) = "034"
            aryMaxVrsNumbers(44) = "034"
            aryMaxVrsNumbers(45) = "028"
            aryMaxVrsNumbers(46) = "034"
            aryMaxVrsNumbers(47) = "031"
            aryMaxVrsNumbers(48) = "022"
            aryMaxVrsNumbers(49) = "033"
            aryMaxVrsNumbers(50) = "026"
            ' The chapter is padded to three digits. Example: "7" becomes "007" and "12" becomes
            ' "012". Text of three or more characters is left as it is.
            strChapterNr = ChapterNr.Text
            If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr
            If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
            ' The "000" suffix puts the lower bound below the chapter's first verse. For chapter 3
            ' the range starts at "1003000".
            inVerseIDmin = strBookNr & strChapterNr & "000"
            ' The padded string index is converted to an Integer, so "003" reads entry 3, "024",
            ' giving "1003024".
            inVerseIDmax = strBookNr & strChapterNr & aryMaxVrsNumbers(strChapterNr)
            ' showHtmSelect reads inVerseIDmin and inVerseIDmax, so both must be set before this
            ' call.
            showHtmSelect()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as TSButton1_Click with book "2" and a 40-entry table.
    ''' </summary>
    Public Sub TSButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton2.Click
        Dim aryMaxVrsNumbers() As String  'Used for Array
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf CDbl(ChapterNr.Text) < 1 Then
        Else
            lblBook.Text = TSButton2.Text
            strBookNr = "2" : totalChapNbr = 40
            If CDbl(ChapterNr.Text) > totalChapNbr Then  'User declaire chapter too high, move back to ch.1
                ' A chapter above 40 falls back to 1 here.
                ChapterNr.Text = "1" : strChapterNr = 1 : End If
            ReDim Preserve aryMaxVrsNumbers(totalChapNbr)
            aryMaxVrsNumbers(1) = "022"
            aryMaxVrsNumbers(2) = "025"
            aryMaxVrsNumbers(3) = "022"
            aryMaxVrsNumbers(4) = "031"
            aryMaxVrsNumbers(5) = "023"
            aryMaxVrsNumbers(6) = "030"
            aryMaxVrsNumbers(7) = "025"
            aryMaxVrsNumbers(8) = "032"
            aryMaxVrsNumbers(9) = "035"
            aryMaxVrsNumbers(10) = "029"
            aryMaxVrsNumbers(11) = "010"
            aryMaxVrsNumbers(12) = "051"
            aryMaxVrsNumbers(13) = "022"
            aryMaxVrsNumbers(14) = "031"
            aryMaxVrsNumbers(15) = "027"
            aryMaxVrsNumbers(16) = "036"
            aryMaxVrsNumbers(17) = "016"
            aryMaxVrsNumbers(18) = "027"
            aryMaxVrsNumbers(19) = "025"
            aryMaxVrsNumbers(20) = "026"
            aryMaxVrsNumbers(21) = "036"
            aryMaxVrsNumbers(22) = "031"
            aryMaxVrsNumbers(23) = "033"
            aryMaxVrsNumbers(24) = "018"
            aryMaxVrsNumbers(25) = "040"
            aryMaxVrsNumbers(26) = "037"
            aryMaxVrsNumbers(27) = "021"
            aryMaxVrsNumbers(28) = "043"
            aryMaxVrsNumbers(29) = "046"
            aryMaxVrsNumbers(30) = "038"
            aryMaxVrsNumbers(31) = "018"
            aryMaxVrsNumbers(32) = "035"
            aryMaxVrsNumbers(33) = "023"
            aryMaxVrsNumbers(34) = "035"
            aryMaxVrsNumbers(35) = "035"
            aryMaxVrsNumbers(36) = "038"
            aryMaxVrsNumbers(37) = "029"
            aryMaxVrsNumbers(38) = "031"
            aryMaxVrsNumbers(39) = "043"
            aryMaxVrsNumbers(40) = "038"
            strChapterNr = ChapterNr.Text
            If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr
            If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
            inVerseIDmin = strBookNr & strChapterNr & "000"
            ' Example: chapter "11" pads to "011" and reads entry 11, "010", giving the range
            ' "2011000" to "2011010".
            inVerseIDmax = strBookNr & strChapterNr & aryMaxVrsNumbers(strChapterNr)
            showHtmSelect()
        End If
    End Sub

    ''' <summary>
    ''' Same steps with book "3" and 27 chapters.
    ''' </summary>
    Public Sub TSButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton3.Click
        Dim aryMaxVrsNumbers() As String  'Used for Array
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf CDbl(ChapterNr.Text) < 1 Then
        Else
            lblBook.Text = TSButton3.Text
            strBookNr = "3" : totalChapNbr = 27
            If CDbl(ChapterNr.Text) > totalChapNbr Then  'User declaire chapter too high, move back to ch.1
                ChapterNr.Text = "1" : strChapterNr = 1 : End If
            ReDim Preserve aryMaxVrsNumbers(totalChapNbr)
            aryMaxVrsNumbers(1) = "017"
            aryMaxVrsNumbers(2) = "016"
            aryMaxVrsNumbers(3) = "017"
            aryMaxVrsNumbers(4) = "035"
            aryMaxVrsNumbers(5) = "019"
            aryMaxVrsNumbers(6) = "030"
            aryMaxVrsNumbers(7) = "038"
            aryMaxVrsNumbers(8) = "036"
            aryMaxVrsNumbers(9) = "024"
            aryMaxVrsNumbers(10) = "020"
            aryMaxVrsNumbers(11) = "047"
            aryMaxVrsNumbers(12) = "008"
            aryMaxVrsNumbers(13) = "059"
            aryMaxVrsNumbers(14) = "057"
            aryMaxVrsNumbers(15) = "033"
            aryMaxVrsNumbers(16) = "034"
            aryMaxVrsNumbers(17) = "016"
            aryMaxVrsNumbers(18) = "030"
            aryMaxVrsNumbers(19) = "037"
            aryMaxVrsNumbers(20) = "027"
            aryMaxVrsNumbers(21) = "024"
            aryMaxVrsNumbers(22) = "033"
            aryMaxVrsNumbers(23) = "044"
            aryMaxVrsNumbers(24) = "023"
            aryMaxVrsNumbers(25) = "055"
            aryMaxVrsNumbers(26) = "046"
            aryMaxVrsNumbers(27) = "034"
            strChapterNr = ChapterNr.Text
            If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr
            If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
            inVerseIDmin = strBookNr & strChapterNr & "000"
            ' Example: chapter 12 reads "008", so the range ends at "3012008".
            inVerseIDmax = strBookNr & strChapterNr & aryMaxVrsNumbers(strChapterNr)
            showHtmSelect()
        End If
    End Sub

    ''' <summary>
    ''' Same steps with book "4" and 36 chapters.
    ''' </summary>
    Public Sub TSButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton4.Click
        Dim aryMaxVrsNumbers() As String  'Used for Array
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf CDbl(ChapterNr.Text) < 1 Then
        Else
            lblBook.Text = TSButton4.Text
            strBookNr = "4" : totalChapNbr = 36
            If CDbl(ChapterNr.Text) > totalChapNbr Then  'User declaire chapter too high, move back to ch.1
                ChapterNr.Text = "1" : strChapterNr = 1 : End If
            ReDim Preserve aryMaxVrsNumbers(totalChapNbr)
            aryMaxVrsNumbers(1) = "054"
            aryMaxVrsNumbers(2) = "034"
            aryMaxVrsNumbers(3) = "051"
            aryMaxVrsNumbers(4) = "049"
            aryMaxVrsNumbers(5) = "031"
            aryMaxVrsNumbers(6) = "027"
            aryMaxVrsNumbers(7) = "089"
            aryMaxVrsNumbers(8) = "026"
            aryMaxVrsNumbers(9) = "023"
            aryMaxVrsNumbers(10) = "036"
            aryMaxVrsNumbers(11) = "035"
            aryMaxVrsNumbers(12) = "016"
            aryMaxVrsNumbers(13) = "033"
            aryMaxVrsNumbers(14) = "045"
            aryMaxVrsNumbers(15) = "041"
            aryMaxVrsNumbers(16) = "050"
            aryMaxVrsNumbers(17) = "013"
            aryMaxVrsNumbers(18) = "032"
            aryMaxVrsNumbers(19) = "022"
            aryMaxVrsNumbers(20) = "029"
            aryMaxVrsNumbers(21) = "035"
            aryMaxVrsNumbers(22) = "041"
            aryMaxVrsNumbers(23) = "030"
            aryMaxVrsNumbers(24) = "025"
            aryMaxVrsNumbers(25) = "018"
            aryMaxVrsNumbers(26) = "065"
            aryMaxVrsNumbers(27) = "023"
            aryMaxVrsNumbers(28) = "031"
            aryMaxVrsNumbers(29) = "040"
            aryMaxVrsNumbers(30) = "016"
            aryMaxVrsNumbers(31) = "054"
            aryMaxVrsNumbers(32) = "042"
            aryMaxVrsNumbers(33) = "056"
            aryMaxVrsNumbers(34) = "029"
            aryMaxVrsNumbers(35) = "034"
            aryMaxVrsNumbers(36) = "013"
            strChapterNr = ChapterNr.Text
            If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr
            If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
            inVerseIDmin = strBookNr & strChapterNr & "000"
            ' Example: chapter 7 reads "089", so the range ends at "4007089".
            inVerseIDmax = strBookNr & strChapterNr & aryMaxVrsNumbers(strChapterNr)
            showHtmSelect()
        End If
    End Sub

    ''' <summary>
    ''' Same steps with book "5" and 34 chapters.
    ''' </summary>
    Public Sub TSButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton5.Click
        Dim aryMaxVrsNumbers() As String  'Used for Array
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf CDbl(ChapterNr.Text) < 1 Then
        Else
            lblBook.Text = TSButton5.Text
            strBookNr = "5" : totalChapNbr = 34
            If CDbl(ChapterNr.Text) > totalChapNbr Then  'User declaire chapter too high, move back to ch.1
                ChapterNr.Text = "1" : strChapterNr = 1 : End If
            ReDim Preserve aryMaxVrsNumbers(totalChapNbr)
            aryMaxVrsNumbers(1) = "046"
            aryMaxVrsNumbers(2) = "037"
            aryMaxVrsNumbers(3) = "029"
            aryMaxVrsNumbers(4) = "049"
            aryMaxVrsNumbers(5) = "033"
            aryMaxVrsNumbers(6) = "025"
            aryMaxVrsNumbers(7) = "026"
            aryMaxVrsNumbers(8) = "020"
            aryMaxVrsNumbers(9) = "029"
            aryMaxVrsNumbers(10) = "022"
            aryMaxVrsNumbers(11) = "032"
            aryMaxVrsNumbers(12) = "032"
            aryMaxVrsNumbers(13) = "018"
            aryMaxVrsNumbers(14) = "029"
            aryMaxVrsNumbers(15) = "023"
            aryMaxVrsNumbers(16) = "022"
            aryMaxVrsNumbers(17) = "020"
            aryMaxVrsNumbers(18) = "022"
            aryMaxVrsNumbers(19) = "021"
            aryMaxVrsNumbers(20) = "020"
            aryMaxVrsNumbers(21) = "023"
            aryMaxVrsNumbers(22) = "030"
            aryMaxVrsNumbers(23) = "025"
            aryMaxVrsNumbers(24) = "022"
            aryMaxVrsNumbers(25) = "019"
            aryMaxVrsNumbers(26) = "019"
            aryMaxVrsNumbers(27) = "026"
            aryMaxVrsNumbers(28) = "068"
            aryMaxVrsNumbers(29) = "029"
            aryMaxVrsNumbers(30) = "020"
            aryMaxVrsNumbers(31) = "030"
            aryMaxVrsNumbers(32) = "052"
            aryMaxVrsNumbers(33) = "029"
            aryMaxVrsNumbers(34) = "012"
            strChapterNr = ChapterNr.Text
            If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr
            If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
            inVerseIDmin = strBookNr & strChapterNr & "000"
            ' Example: chapter 28 reads "068", so the range is "5028000" to "5028068".
            inVerseIDmax = strBookNr & strChapterNr & aryMaxVrsNumbers(strChapterNr)
            showHtmSelect()
        End If
    End Sub

    ''' <summary>
    ''' Same steps with book "6" and 24 chapters. The table stops at index 24.
    ''' </summary>
    Public Sub TSButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton6.Click
        Dim aryMaxVrsNumbers() As String  'Used for Array
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf CDbl(ChapterNr.Text) < 1 Then
        Else
            lblBook.Text = TSButton6.Text
            strBookNr = "6" : totalChapNbr = 24
            If CDbl(ChapterNr.Text) > totalChapNbr Then  'User declaire chapter too high, move back to ch.1
                ' Any chapter above 24 is reset to 1, so entry 1, "018", is used.
                ChapterNr.Text = "1" : strChapterNr = 1 : End If
            ReDim Preserve aryMaxVrsNumbers(totalChapNbr)
            aryMaxVrsNumbers(1) = "018"
            aryMaxVrsNumbers(2) = "024"
            aryMaxVrsNumbers(3) = "017"
            aryMaxVrsNumbers(4) = "024"
            aryMaxVrsNumbers(5) = "015"
            aryMaxVrsNumbers(6) = "027"
            aryMaxVrsNumbers(7) = "026"
            aryMaxVrsNumbers(8) = "035"
            aryMaxVrsNumbers(9) = "027"
            aryMaxVrsNumbers(10) = "043"
            aryMaxVrsNumbers(11) = "023"
            aryMaxVrsNumbers(12) = "024"
            aryMaxVrsNumbers(13) = "033"
            aryMaxVrsNumbers(14) = "015"
            aryMaxVrsNumbers(15) = "063"
            aryMaxVrsNumbers(16) = "010"
            aryMaxVrsNumbers(17) = "018"
            aryMaxVrsNumbers(18) = "028"
            aryMaxVrsNumbers(19) = "051"
            aryMaxVrsNumbers(20) = "009"
            aryMaxVrsNumbers(21) = "045"
            aryMaxVrsNumbers(22) = "034"
            aryMaxVrsNumbers(23) = "016"
            aryMaxVrsNumbers(24) = "033"
            strChapterNr = ChapterNr.Text
            If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr
            If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
            inVerseIDmin = strBookNr & strChapterNr & "000"
            ' Example: chapter 20 pads to "020" and reads "009", so the range is "6020000" to
            ' "6020009".
            inVerseIDmax = strBookNr & strChapterNr & aryMaxVrsNumbers(strChapterNr)
            showHtmSelect()
        End If
    End Sub

End Class
