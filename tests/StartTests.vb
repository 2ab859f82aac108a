Imports System.IO

''' <summary>
''' The main window: start, chapters, views, search, settings and the tool buttons.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub TheMainWindowShowsTheBookButtonsAndTheChapterBox()
        StartProgram()
        Run(Sub()
                Dim books As Integer = 0
                ' Book buttons are found by the TSButton name prefix across the six strips. 66
                ' means one per book; later tests use TSButton1, 19, 43, 51 and 66 for Genesis,
                ' Psalm, John, Colossians and Revelation.
                For Each strip As ToolStrip In New ToolStrip() {Forms.Browser.ToolStrip4, Forms.Browser.ToolStrip5, Forms.Browser.ToolStrip6, Forms.Browser.ToolStrip7, Forms.Browser.ToolStrip8, Forms.Browser.ToolStrip9}
                    books += strip.Items.Cast(Of ToolStripItem)().Count(Function(item) item.Name.StartsWith("TSButton"))
                Next
                Assert.Equal(66, books)
                Assert.True(Forms.Browser.ChapterNr.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheSearchBoxesHaveTheirWidthToBeTypedIn()
        StartProgram()
        Run(Sub() Assert.Equal((125, 125), (Forms.Browser.txtPY.Bounds.Width, Forms.Browser.txtCW.Bounds.Width)))
    End Sub

    <Fact>
    Public Sub TheStartShowsTheSavedChapterOrGenesisOne()
        StartProgram()
        Run(Sub()
                Assert.Equal("Genesis", Forms.Browser.lblBook.Text)
                Assert.Equal("1", Forms.Browser.ChapterNr.Text)
                ' Counts rows whose verse cell starts with three spaces, as verse 1's "   1" does.
                ' Five such rows are expected in the test data.
                Assert.Equal(5, Rows(Forms.Browser.lvwKJVCUVpy).Where(Function(r) r.StartsWith("   ")).Count())
            End Sub)
        ' LastStudy holds the book number followed by a three-digit chapter, so 43003 is book 43,
        ' chapter 3, shown as John 3.
        StartProgram("43003")
        Run(Sub()
                Assert.Equal("John", Forms.Browser.lblBook.Text)
                Assert.Equal("3", Forms.Browser.ChapterNr.Text)
                Assert.StartsWith("   1|For God so loved the world", Rows(Forms.Browser.lvwKJVCUVpy)(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub ClosingTheMainWindowSavesWhatTheNextStartRestores()
        StartProgram("19023")
        Run(Sub()
                ' Switches the Chinese to simplified. Both the saved isSimplifiedC of 1 and the
                ' button reading Trad after the restart follow from this click.
                Forms.Browser.btnCFont.PerformClick()
                ' A right-click on a search result (John 3:16) opens the bookmark window; Psalm 23 stays shown.
                Forms.Browser.txtPY.Text = "loved"
                Forms.Browser.tsbSeekVerses.PerformClick()
                Forms.foundList.lvwFoundVerses.Items(0).Selected = True
                RightClick(Forms.foundList.lvwFoundVerses)
                ' Closing the main window is what writes InitParams.xml, which is read back below.
                Forms.Browser.Close()
            End Sub)
        Dim saved As String = File.ReadAllText(InFolder("InitParams.xml"))
        Assert.Contains("<LastStudy>19023</LastStudy>", saved)
        Assert.Contains("<isSimplifiedC>1</isSimplifiedC>", saved)
        ' A disposed My.Forms default instance is replaced by a new one on access, so this shows a
        ' fresh main window that reads the saved settings.
        Run(Sub() Forms.Browser.Show())
        Run(Sub()
                Assert.Equal("Psalm", Forms.Browser.lblBook.Text)
                Assert.Equal("Trad", Forms.Browser.btnCFont.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ABookButtonShowsTheTypedChapterAndIgnoresWhatIsNoChapter()
        StartProgram()
        Run(Sub()
                Dim browser = Forms.Browser
                browser.ChapterNr.Text = "2"
                browser.TSButton19.PerformClick()
                ' Verse IDs are book × 1000000 + chapter × 1000 + verse, held as strings. Psalm 2
                ' spans 19002000 (verse 0) to 19002012, and book 1 has no leading zero, as in
                ' 1001031.
                Assert.Equal(("Psalm", "19002000", "19002012"), (browser.lblBook.Text, DBTier.inVerseIDmin, DBTier.inVerseIDmax))
                ' A chapter past the book's end falls back to chapter 1, and the box is rewritten
                ' to 1.
                browser.ChapterNr.Text = "999"
                browser.TSButton1.PerformClick()
                Assert.Equal(("Genesis", "1", "1001031"), (browser.lblBook.Text, browser.ChapterNr.Text, DBTier.inVerseIDmax))
                ' Neither a non-number nor 0 changes what is shown: Genesis 1 stays even though
                ' the John button is pressed.
                For Each notAChapter As String In New String() {"x", "0"}
                    browser.ChapterNr.Text = notAChapter
                    browser.TSButton43.PerformClick()
                    Assert.Equal(("Genesis", "1001031"), (browser.lblBook.Text, DBTier.inVerseIDmax))
                Next
                browser.ChapterNr.Text = "3"
                ' Enter in the chapter box shows that chapter of the book already shown, here
                ' Genesis 3, which ends at verse 24.
                Press(browser.ChapterNr, ChrW(13))
                Assert.Equal("1003024", DBTier.inVerseIDmax)
                ' A chapter's range ends at its last verse: John 7:53, Colossians 2:23.
                browser.ChapterNr.Text = "7"
                browser.TSButton43.PerformClick()
                Assert.Equal("43007053", DBTier.inVerseIDmax)
                browser.ChapterNr.Text = "2"
                browser.TSButton51.PerformClick()
                Assert.Equal("51002023", DBTier.inVerseIDmax)
            End Sub)
    End Sub

    <Fact>
    Public Sub FirstPrevNextAndLastStayInsideTheBook()
        StartProgram("6002")
        Run(Sub()
                Dim browser = Forms.Browser
                ' Starting value 6002 is book 6, chapter 2. Two Previous clicks stop at chapter 1,
                ' and Last then Next stays at 24, the book's last chapter in this data.
                browser.tsbPrevious.PerformClick()
                browser.tsbPrevious.PerformClick()
                Assert.Equal(("1", "6001018"), (browser.ChapterNr.Text, DBTier.inVerseIDmax))
                browser.tsbLast.PerformClick()
                browser.tsbNext.PerformClick()
                Assert.Equal(("24", "6024033"), (browser.ChapterNr.Text, DBTier.inVerseIDmax))
                browser.tsbFirst.PerformClick()
                browser.tsbNext.PerformClick()
                Assert.Equal(("2", "6002024"), (browser.ChapterNr.Text, DBTier.inVerseIDmax))
            End Sub)
    End Sub

    <Fact>
    Public Sub TheTogglesWriteThePinyinAndChinesePages()
        StartProgram()
        Run(Sub()
                Dim browser = Forms.Browser
                ' Turning KJV off hides the list and writes pinyin and Chinese together to
                ' neargod.net. CR LF pairs are removed so that markup split across lines can be
                ' matched.
                browser.tsbOnOffKJV.PerformClick()
                Dim both As String = File.ReadAllText(InFolder("neargod.net")).Replace(vbCrLf, "")
                ' The tone digit of qi3 (see the list-button test) becomes the image 3.gif above
                ' the toneless syllable; the Chinese appears as a numeric character reference.
                Assert.Contains("<img src='3.gif'><br>qi</font>", both)
                Assert.Contains("&#36215;", both)
                Assert.False(browser.lvwKJVCUVpy.Visible)

                ' With Chinese also off, the pinyin-only page goes to selrorex.net. Turning
                ' Chinese back on and pinyin off then writes the Chinese-only page, with no tone
                ' images, to selrorex.htm.
                browser.tsbOnOffCW.PerformClick()
                Dim pinyinOnly As String = File.ReadAllText(InFolder("selrorex.net"))
                Assert.Contains("qi", pinyinOnly)
                Assert.DoesNotContain("&#36215;", pinyinOnly)

                browser.tsbOnOffCW.PerformClick()
                browser.tsbOnOffPY.PerformClick()
                Dim chineseOnly As String = File.ReadAllText(InFolder("selrorex.htm"))
                Assert.Contains("&#36215;", chineseOnly)
                Assert.DoesNotContain(".gif", chineseOnly)
            End Sub)
    End Sub

    <Fact>
    Public Sub ThePinyinPagesGiveEachEnumerationCommaItsCellAndStopAtAVerseWithNoText()
        StartProgram()
        Dim db As New DBTier()
        Try
            Run(Sub()
                    Dim browser = Forms.Browser
                    browser.tsbOnOffKJV.PerformClick()
                    ' 28 characters, three 、 with no comma in the pinyin: Revelation 21:1 of the test.
                    db.VersesAddItem(66021001, String.Concat(Enumerable.Repeat("天地", 10)) & "甲、乙、丙、丁。", _
                        String.Concat(Enumerable.Repeat("tian1 di4 ", 10)) & "jia3 yi3 bing3 ding1 . ")
                    browser.ChapterNr.Text = "21"
                    browser.TSButton66.PerformClick()
                    ' In the combined page, each 、 gets a cell of its own whose pinyin is only a
                    ' line break, here the one after ding.
                    Assert.Contains("ding</font></td><td><font size=2><br></font></td>", File.ReadAllText(InFolder("neargod.net")).Replace(vbCrLf, ""))
                    browser.tsbOnOffCW.PerformClick()
                    Dim pinyinOnly As String = File.ReadAllText(InFolder("selrorex.net"))
                    ' The closing period is drawn with 5.gif above it, in the same way as a
                    ' syllable.
                    Assert.Contains("5.gif'><br>" & vbCrLf & ".</font></td>", pinyinOnly)
                    ' The number of split parts minus one is the number of opening and closing
                    ' table tags; two of each are expected for this chapter.
                    Assert.Equal(2, pinyinOnly.Split({"<table"}, StringSplitOptions.None).Length - 1)
                    Assert.Equal(2, pinyinOnly.Split({"</table>"}, StringSplitOptions.None).Length - 1)

                    ' Verse 2 gets pinyin but Nothing for its text.
                    db.VersesAddItem(66021002, Nothing, "guang1 . ")
                End Sub)
            ' Each page stops at the verse with no text and says so, instead of showing the verse before
            ' it again.
            For Each view As ToolStripButton In Run(Function() New ToolStripButton() {Forms.Browser.TSButton66, Forms.Browser.tsbOnOffCW, Forms.Browser.tsbOnOffPY})
                ' RunDismissing returns the text of the message box shown, here the message of an
                ' InvalidCastException.
                Assert.Equal("Specified cast is not valid.", RunDismissing(Sub() view.PerformClick()))
            Next
        Finally
            Run(Sub()
                    ' Deleting the added rows by ID in Finally keeps them out of later tests even
                    ' when an assertion above failed.
                    For Each added In db.VersesList().Tables("CUVPY").Select("VerseID >= 66021001 AND VerseID <= 66021002")
                        db.VersesDeleteItem(CInt(added("ID")))
                    Next
                End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub TheListButtonsShowKjvBesideCuvOrPinyin()
        StartProgram()
        Run(Sub()
                Dim browser = Forms.Browser
                browser.btnCUV.PerformClick()
                ' The Replace lets the expected prefix run from the KJV text straight into the
                ' traditional Chinese cell.
                Assert.StartsWith("   1|In the beginning God created|起初，神創造天地。", Rows(browser.lvwKJVCUVpy)(0).Replace(" the heaven and the earth.", ""))
                browser.btnCFont.PerformClick()
                Assert.Contains("起初，神创造天地。", Rows(browser.lvwKJVCUVpy)(0))
                browser.btnPY.PerformClick()
                ' Pinyin is stored with tone digits and spaced punctuation.
                Assert.Equal("   1|In the beginning God created the heaven and the earth.|qi3 chu1 , shen2 chuang4 zao4 tian1 di4 . ", Rows(browser.lvwKJVCUVpy)(0))
                browser.btnKJV.PerformClick()
                Assert.Equal("   1|In the beginning God created the heaven and the earth.", Rows(browser.lvwKJVCUVpy)(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub ASearchOpensTheResultsAndADoubleClickShowsTheChapter()
        StartProgram()
        Run(Sub()
                Dim browser = Forms.Browser
                browser.txtPY.Text = "loved"
                ' Enter in the search box runs the same search as the Seek button below. Each
                ' result row reads book|chapter|verse|text.
                Press(browser.txtPY, ChrW(13))
                Assert.True(Forms.foundList.Visible)
                Assert.Equal("John|3|16|For God so loved the world, that he gave his only begotten Son, that whosoever believeth in him should not perish, but have everlasting life.", Rows(Forms.foundList.lvwFoundVerses).Single())
                Forms.foundList.lvwFoundVerses.Items(0).Selected = True
                ' The double-click is raised through OnDoubleClick on the selected result and
                ' opens John 3, whose range ends at verse 36 in this data.
                Raise(Forms.foundList.lvwFoundVerses, "OnDoubleClick", EventArgs.Empty)
                Assert.Equal(("John", "3", "43003036"), (browser.lblBook.Text, browser.ChapterNr.Text, DBTier.inVerseIDmax))

                browser.txtPY.Text = "earth"
                browser.tsbSeekVerses.PerformClick()
                Assert.Equal(2, Forms.foundList.lvwFoundVerses.Items.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub HelpAndWebSitesOpenTheirPages()
        StartProgram()
        Run(Sub()
                Forms.Browser.tsbHelp.PerformClick()
                ' Help hides the verse list, and Manage opens the sites window.
                Assert.False(Forms.Browser.lvwKJVCUVpy.Visible)
                Forms.Browser.tsbManage.PerformClick()
                Assert.True(Forms.Sites.Visible)
            End Sub)
    End Sub
End Class
