''' <summary>
''' The bookmark window, the web sites window and the side toolbar built from what they save.
''' </summary>
Public Class BookMarksTests
    ''' <summary>
    ''' Gives the texts of the side toolbar's items in order, so a test can compare them with what
    ''' the bookmark and web site windows saved.
    ''' </summary>
    Private Shared Function SideButtons() As List(Of String)
        Return Forms.Browser.ToolStrip3.Items.Cast(Of ToolStripItem)().Select(Function(b) b.Text).ToList()
    End Function

    <Fact>
    Public Sub ABookmarkFromTheSearchResultsIsSavedListedAndOnTheSideToolbar()
        StartProgram()
        Run(Sub()
                ' The search for "loved" puts John 3:16 first in the results, and the right-click
                ' hands it to the bookmark window as book, chapter and verse.
                Forms.Browser.txtPY.Text = "loved"
                Forms.Browser.tsbSeekVerses.PerformClick()
                Dim results As ListView = Forms.foundList.lvwFoundVerses
                results.Items(0).Selected = True
                RightClick(results)
                Assert.True(Forms.BookMarks.Visible)
                Assert.Equal(("John", "3", "16"), (Forms.BookMarks.txtBookID.Text, Forms.BookMarks.txtChapID.Text, Forms.BookMarks.txtVerseID.Text))
                Forms.BookMarks.btnAddBM.PerformClick()
            End Sub)
        ' After OK, the click yields the text "Bookmark saved!" and BookMarks.xml holds the book
        ' as a Book element.
        Assert.Equal("Bookmark saved!", RunDismissing(Sub() Forms.BookMarks.btnOK.PerformClick()))
        Assert.Contains("<Book>John</Book>", IO.File.ReadAllText(InFolder("BookMarks.xml")))
        Run(Sub()
                Forms.BookMarks.Close()
                ' Once the window is closed, the side toolbar shows one button, labelled as book
                ' chapter:verse.
                Assert.Equal({"John 3:16"}, SideButtons())
                Forms.BookMarks.Show()
                Assert.Equal({"John|3|16"}, Rows(Forms.BookMarks.lvwBookMarks))
                Forms.BookMarks.Close()

                ' After TSButton1, clicking the bookmark's button shows John chapter 3.
                ' inVerseIDmax is 43003036 (book 43, chapter 003, verse 036), the chapter's last
                ' verse and not the bookmarked 16.
                Forms.Browser.TSButton1.PerformClick()
                Forms.Browser.ToolStrip3.Items(0).PerformClick()
                Assert.Equal(("John", "3", "43003036"), (Forms.Browser.lblBook.Text, Forms.Browser.ChapterNr.Text, DBTier.inVerseIDmax))
            End Sub)
    End Sub

    <Fact>
    Public Sub AddWithAnEmptyBoxAddsNothingAndDeleteRemovesTheSelectedBookmark()
        StartProgram()
        Run(Sub()
                Forms.Browser.tsbManageBM.PerformClick()
                Forms.BookMarks.txtBookID.Text = "Genesis"
                Forms.BookMarks.txtChapID.Text = "1"
            End Sub)
        ' A book and chapter without a verse bring the "Please fill in the empty box!" message,
        ' and no row is added.
        Assert.Equal("Please fill in the empty box!", RunDismissing(Sub() Forms.BookMarks.btnAddBM.PerformClick()))
        Run(Sub()
                Assert.Empty(Rows(Forms.BookMarks.lvwBookMarks))
                Forms.BookMarks.txtVerseID.Text = "3"
                Forms.BookMarks.btnAddBM.PerformClick()
                Forms.BookMarks.txtBookID.Text = "Psalm"
                Forms.BookMarks.txtChapID.Text = "23"
                Forms.BookMarks.txtVerseID.Text = "1"
                Forms.BookMarks.btnAddBM.PerformClick()
                ' Row 0 is Genesis 1:3, which was added first, so deleting the selection must
                ' leave only Psalm 23:1.
                Forms.BookMarks.lvwBookMarks.Items(0).Selected = True
                Forms.BookMarks.btnRemoveBM.PerformClick()
                Assert.Equal({"Psalm|23|1"}, Rows(Forms.BookMarks.lvwBookMarks))
            End Sub)
    End Sub

    <Fact>
    Public Sub AWebSiteSavedInSitesGetsASideButtonThatOpensIt()
        StartProgram()
        Run(Sub()
                Forms.Browser.tsbManage.PerformClick()
                Forms.Sites.txtWebSite.Text = "Psalms"
                Forms.Sites.txtURL.Text = "http://localhost/psalms.htm"
                Forms.Sites.btnAddSite.PerformClick()
                ' A click that leaves no row selected, then Update, change nothing.
                Dim list As ListView = Forms.Sites.lvwWebSites
                list.Items(0).Selected = True
                Raise(list, "OnClick", EventArgs.Empty)
                list.Items(0).Selected = False
                Raise(list, "OnClick", EventArgs.Empty)
                Forms.Sites.txtWebSite.Text = "Psalm"
                Forms.Sites.btnUpdate.PerformClick()
                ' The row still reads "Psalms", so Update with no row selected ignored the box
                ' that now holds "Psalm".
                Assert.Equal({"Psalms|http://localhost/psalms.htm"}, Rows(list))
            End Sub)
        Assert.Equal("Web site saved!", RunDismissing(Sub() Forms.Sites.btnOK.PerformClick()))
        Run(Sub()
                Forms.Sites.Close()
                ' The saved site gets a side button named after it, and clicking it hides the
                ' verse list.
                Assert.Equal({"Psalms"}, SideButtons())
                Forms.Browser.ToolStrip3.Items(0).PerformClick()
                Assert.False(Forms.Browser.lvwKJVCUVpy.Visible)
            End Sub)
    End Sub
End Class
