''' <summary>
''' The verse database through DBTier and the search window.
''' </summary>
Public Class DatabaseTests
    ''' <summary>
    ''' Joins the VerseID of each CUVPY row with commas, in row order; an empty table gives an empty
    ''' string. For example, 1001004 is book 1, chapter 001, verse 004.
    ''' </summary>
    Private Shared Function VerseIDs(ByVal ds As Data.DataSet) As String
        Return String.Join(",", ds.Tables("CUVPY").Rows.Cast(Of Data.DataRow)().Select(Function(r) r("VerseID").ToString()))
    End Function

    <Fact>
    Public Sub AVerseIsFoundByBookChapterAndVerseAndByItsID()
        ' The start argument is book and chapter, here 19023, which comes back through strBookNr
        ' and strChapterNr; VerseGetItem(2) then gives verse 2 of Psalm 23.
        StartProgram("19023")
        Run(Sub()
                Dim db As New DBTier()
                db.VerseGetItem(2)
                Assert.Equal(("他使我躺臥在青草地上，領我在可安歇的水邊。", "19023"), (DBTier.strVerse, DBTier.strBookNr & DBTier.strChapterNr))
                db.VerseIDGetItem("43003016")
                Assert.StartsWith("shen2 ai4 shi4 ren2 , ", DBTier.strVersePY)
            End Sub)
        ' With no such verse, a message says so and the last verse read stays.
        Assert.NotEqual("", RunDismissing(Sub() Call New DBTier().VerseIDGetItem("43003099")))
        ' strVerse still holds John 3:16 from the lookup before the failed one.
        Assert.StartsWith("神愛世人", DBTier.strVerse)
    End Sub

    <Fact>
    Public Sub TheSearchesMatchChinesePinyinAndEnglish()
        StartProgram()
        Run(Sub()
                Dim found As foundList = Forms.foundList
                ' With KJVOnOffFlag at 0, an uppercase TA still finds four verses, so the match
                ' ignores case, and a syllable without a tone number matches whatever tone follows
                ' it.
                DBTier.KJVOnOffFlag = 0
                Assert.Equal("19023001", VerseIDs(found.VerseSearch("牧者", "")))
                Assert.Equal("19023001", VerseIDs(found.VerseSearch("mu4 zhe3", "")))
                Assert.Equal("19023002,19023003,43003016,43003017", VerseIDs(found.VerseSearch("TA", "")))
                ' Both terms must match: 光 alone finds 1001003 to 1001005 further down, while
                ' adding kan or kan4 leaves only 1001004.
                Assert.Equal("1001004", VerseIDs(found.VerseSearch("guang", "kan")))
                ' Setting cfontSimpFlag to 1 lets the simplified 创造 find 1001001; the flag goes
                ' back to 0 straight after.
                DBTier.cfontSimpFlag = 1
                Assert.Equal("1001001", VerseIDs(found.VerseSearch("创造", "")))
                DBTier.cfontSimpFlag = 0
                ' A search with no hit returns a DataSet whose first table is empty, not Nothing.
                Assert.Equal(0, found.VerseSearch("xyz5", "").Tables(0).Rows.Count)
                DBTier.KJVOnOffFlag = 1
                Assert.Equal("1001004,1001005", VerseIDs(found.VerseSearch("LIGHT", "darkness")))
                Assert.Equal(0, DBTier.countTable - 2)

                ' The Browser's boxes are set to the same terms as each DBTier.VerseSearch call;
                ' an empty Chinese term with hei1 an4 still finds 1001002.
                Forms.Browser.txtCW.Text = "光"
                Forms.Browser.txtPY.Text = ""
                Assert.Equal("1001003,1001004,1001005", VerseIDs(New DBTier().VerseSearch("光", "")))
                Forms.Browser.txtPY.Text = "kan4"
                Assert.Equal("1001004", VerseIDs(New DBTier().VerseSearch("光", "kan4")))
                Forms.Browser.txtCW.Text = ""
                Assert.Equal("1001002", VerseIDs(New DBTier().VerseSearch("", "hei1 an4")))
            End Sub)
        ' No hit: the results window says so.
        Run(Sub() Forms.Browser.txtPY.Text = "zzz")
        Assert.Equal("No scriptures found!", RunDismissing(Sub() Forms.Browser.tsbSeekVerses.PerformClick()))
    End Sub

    <Fact>
    Public Sub SavedQueriesAddUpdateAndDeleteAVerse()
        StartProgram("66022")
        Run(Sub()
                Dim db As New DBTier()
                db.VersesAddItem(66022099, "測試", "ce4 shi4 ")
                db.VerseIDGetItem("66022099")
                Assert.Equal(("測試", "ce4 shi4 "), (DBTier.strVerse, DBTier.strVersePY))

                ' An empty argument leaves that field as it was: 新 with empty pinyin keeps ce4
                ' shi4, and empty text with xin1 keeps 新. The verse is given as 99 alone and lands
                ' on 66022099, in the chapter the program was started on.
                db.VerseUpdateItem("CUVPY", "99", "新", "")
                db.VerseIDGetItem("66022099")
                Assert.Equal(("新", "ce4 shi4 "), (DBTier.strVerse, DBTier.strVersePY))
                db.VerseUpdateItem("CUVPY", "99", "", "xin1 ")
                db.VerseIDGetItem("66022099")
                Assert.Equal(("新", "xin1 "), (DBTier.strVerse, DBTier.strVersePY))
                db.VerseUpdateItem("CUVPY", "99", "舊", "jiu4 ")
                db.VerseIDGetItem("66022099")
                Assert.Equal(("舊", "jiu4 "), (DBTier.strVerse, DBTier.strVersePY))

                ' Deleting goes by the row's ID column, not its VerseID, so the row is looked up
                ' by VerseID first.
                Dim added = db.VersesList().Tables("CUVPY").Select("VerseID = 66022099").Single()
                db.VersesDeleteItem(CInt(added("ID")))
                Assert.DoesNotContain("66022099", VerseIDs(db.VersesList()))
            End Sub)
    End Sub
End Class
