Partial Public Class Browser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of these fifteen buttons is bound by Handles to the click handler below with the same
    ''' number, so a click and a call made by selectButton run the same code. The button's own Text
    ''' is what ends up in lblBook as the book caption.
    ''' </summary>
    Friend WithEvents TSButton31 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton32 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton33 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton34 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton35 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton36 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton37 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton38 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton39 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton40 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton41 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton42 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton43 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton44 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton45 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Shows the chapter typed in ChapterNr of book 31, which has one chapter.
    ''' </summary>
    Public Sub TSButton31_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton31.Click


        ' The table is local to the handler and rebuilt on every click, so each book keeps its own
        ' verse counts and nothing carries over from one book to another.
        Dim arrChapNbr() As String

        ' Empty or non-numeric chapter text leaves the handler before any shared state is touched,
        ' so the previously selected book and verse range stay as they were.
        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If

        ' The text is converted to a number for this comparison, so zero and negative chapters are
        ' rejected here, also before any state changes.
        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        ' From here on the button caption, the two-digit book number and the chapter count of this
        ' book are committed, even when the chapter is later reset to 1.
        lblBook.Text = TSButton31.Text

        ' The book part of every ID built below is this two-character string, so each ID here has
        ' eight characters: two for the book, three for the chapter and three for the verse.
        strBookNr = "31"
        ' totalChapNbr must equal the number of entries filled in arrChapNbr below, since it is
        ' the only bound on the chapter used as an index.
        totalChapNbr = 1

        ' A chapter above the book's count falls back to chapter 1 by rewriting the text box, so
        ' the user sees the chapter actually shown and the read below picks up "1".
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ' Indexes run from 0 to totalChapNbr; slot 0 is never filled, so chapter numbers index the
        ' table directly.
        ReDim Preserve arrChapNbr(totalChapNbr)

        ' Each entry is the last verse of that chapter, always three digits so it lines up with
        ' the verse field of the ID.
        arrChapNbr(1) = "021"

        ' This read must come after the fallback above, or a too-high chapter would still be used.
        strChapterNr = ChapterNr.Text

        ' The chapter is padded to three digits: "7" becomes "007" and "12" becomes "012";
        ' three-digit text is left as typed.
        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        '001001001001
        inVerseIDmin = strBookNr & strChapterNr & "000"
        ' The padded string is converted back to a number for the index, so "007" reads slot 7.
        ' For book 31, chapter 1, min is "31001000" and max is "31001021". Verse part 000 lies
        ' below every verse number in the table, so all verses of the chapter fall between min and
        ' max.
        inVerseIDmax = strBookNr & strChapterNr & arrChapNbr(strChapterNr)
        '-----
        showHtmSelect()
    End Sub

    ''' <summary>
    ''' Same steps as the handler above, for book 32 with 4 chapters. Chapter 2 gives "32002000" to
    ''' "32002010".
    ''' </summary>
    Public Sub TSButton32_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton32.Click
        ' Book 32 runs through the same order as book 31: the two guards, then the book fields,
        ' then the fallback, then the table, then the range. Keeping that order in every handler
        ' means the same typed chapter is treated the same way in every book.
        Dim arrChapNbr() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If

        ' Text such as "0" or "-2" stops here. Pressing this button with it leaves the previous
        ' book's label and range in place.
        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton32.Text
        strBookNr = "32"
        ' With four chapters the table needs slots 1 to 4. Adding a chapter needs both this count
        ' and a new arrChapNbr line, or the new chapter would index an empty slot.
        totalChapNbr = 4

        ' A typed "9" is above 4, so the box is reset and the range becomes "32001000" to
        ' "32001017".
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve arrChapNbr(totalChapNbr)

        arrChapNbr(1) = "017"
        arrChapNbr(2) = "010"
        arrChapNbr(3) = "010"
        arrChapNbr(4) = "011"

        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        '001001001001
        inVerseIDmin = strBookNr & strChapterNr & "000"
        ' A typed "03" passes both numeric checks and is padded to "003". Converted back to a
        ' number it reads slot 3, which gives a max of "32003010".
        inVerseIDmax = strBookNr & strChapterNr & arrChapNbr(strChapterNr)
        '-----
        showHtmSelect()
    End Sub


    ''' <summary>
    ''' Same steps for book 33 with 7 chapters. Chapter 5 gives "33005000" to "33005015".
    ''' </summary>
    Public Sub TSButton33_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton33.Click

        Dim arrChapNbr() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If

        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton33.Text
        strBookNr = "33"
        ' The chapter count is seven, so chapters 1 to 7 are kept and any higher number falls back
        ' to chapter 1.
        totalChapNbr = 7

        ' The text is compared as a number, so "10" counts as above 7 and resets to chapter 1,
        ' even though as a string it would sort before "7".
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve arrChapNbr(totalChapNbr)

        arrChapNbr(1) = "016"
        arrChapNbr(2) = "013"
        arrChapNbr(3) = "012"
        arrChapNbr(4) = "013"
        arrChapNbr(5) = "015"
        arrChapNbr(6) = "016"
        arrChapNbr(7) = "020"

        ' Chapter 7 is padded to "007" and reads slot 7, "020", so the range is "33007000" to
        ' "33007020".
        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        '001001001001
        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & arrChapNbr(strChapterNr)
        '-----
        showHtmSelect()

    End Sub


    ''' <summary>
    ''' Same steps for book 34 with 3 chapters. Chapter 3 gives "34003000" to "34003019"; a typed 4
    ''' resets to chapter 1, "34001000" to "34001015".
    ''' </summary>
    Public Sub TSButton34_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton34.Click

        Dim arrChapNbr() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If

        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton34.Text
        strBookNr = "34"
        ' With three chapters, a typed 3 is the highest chapter kept as typed.
        totalChapNbr = 3

        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ' ReDim Preserve on an array that has no elements yet only sizes it to slots 0 to 3. There
        ' is nothing stored yet to keep.
        ReDim Preserve arrChapNbr(totalChapNbr)

        arrChapNbr(1) = "015"
        arrChapNbr(2) = "013"
        arrChapNbr(3) = "019"

        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        '001001001001
        inVerseIDmin = strBookNr & strChapterNr & "000"
        ' Chapter 2 reads slot 2, "013", which gives "34002000" to "34002013".
        inVerseIDmax = strBookNr & strChapterNr & arrChapNbr(strChapterNr)
        '-----
        showHtmSelect()
    End Sub


    ''' <summary>
    ''' Same steps for book 35 with 3 chapters. Chapter 2 gives "35002000" to "35002020".
    ''' </summary>
    Public Sub TSButton35_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton35.Click
        Dim arrChapNbr() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If

        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        ' The label changes only after both guards pass, so a rejected chapter leaves the old book
        ' name showing next to the old range.
        lblBook.Text = TSButton35.Text
        strBookNr = "35"
        totalChapNbr = 3

        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve arrChapNbr(totalChapNbr)

        arrChapNbr(1) = "017"
        arrChapNbr(2) = "020"
        arrChapNbr(3) = "019"

        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        '001001001001
        inVerseIDmin = strBookNr & strChapterNr & "000"
        ' Chapter 3 reads slot 3, "019", which gives "35003000" to "35003019".
        inVerseIDmax = strBookNr & strChapterNr & arrChapNbr(strChapterNr)
        '-----
        showHtmSelect()
    End Sub


    ''' <summary>
    ''' Same steps for book 36 with 3 chapters. Chapter 1 gives "36001000" to "36001018".
    ''' </summary>
    Public Sub TSButton36_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton36.Click

        Dim arrChapNbr() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If

        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton36.Text
        strBookNr = "36"
        totalChapNbr = 3

        ' A typed "3" is kept as typed. A typed "4" goes back to "1" and gives "36001000" to
        ' "36001018".
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve arrChapNbr(totalChapNbr)

        arrChapNbr(1) = "018"
        arrChapNbr(2) = "015"
        arrChapNbr(3) = "020"

        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        '001001001001
        inVerseIDmin = strBookNr & strChapterNr & "000"
        ' Chapter 2 reads slot 2, "015", which gives "36002000" to "36002015".
        inVerseIDmax = strBookNr & strChapterNr & arrChapNbr(strChapterNr)
        '-----
        showHtmSelect()

    End Sub


    ''' <summary>
    ''' Same steps for book 37 with 2 chapters. Chapter 2 gives "37002000" to "37002023".
    ''' </summary>
    Public Sub TSButton37_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton37.Click
        Dim arrChapNbr() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If

        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton37.Text
        strBookNr = "37"
        ' With only two chapters, any typed chapter from 3 upward becomes chapter 1 in the
        ' fallback below, not the last chapter 2.
        totalChapNbr = 2

        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve arrChapNbr(totalChapNbr)

        arrChapNbr(1) = "015"
        arrChapNbr(2) = "023"

        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        '001001001001
        inVerseIDmin = strBookNr & strChapterNr & "000"
        ' Chapter 1 reads slot 1, "015", which gives "37001000" to "37001015".
        inVerseIDmax = strBookNr & strChapterNr & arrChapNbr(strChapterNr)
        '-----
        showHtmSelect()

    End Sub


    ''' <summary>
    ''' Same steps for book 38 with 14 chapters. Chapter 8 gives "38008000" to "38008023".
    ''' </summary>
    Public Sub TSButton38_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton38.Click
        Dim arrChapNbr() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If

        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton38.Text
        strBookNr = "38"
        ' Fourteen chapters means two-digit chapter text reaches this handler. The padding below
        ' turns "14" into "014".
        totalChapNbr = 14

        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve arrChapNbr(totalChapNbr)

        arrChapNbr(1) = "021"
        arrChapNbr(2) = "013"
        arrChapNbr(3) = "010"
        arrChapNbr(4) = "014"
        arrChapNbr(5) = "011"
        arrChapNbr(6) = "015"
        arrChapNbr(7) = "014"
        arrChapNbr(8) = "023"
        arrChapNbr(9) = "017"
        arrChapNbr(10) = "012"
        arrChapNbr(11) = "017"
        arrChapNbr(12) = "014"
        arrChapNbr(13) = "009"
        arrChapNbr(14) = "021"

        ' Chapter 13 is padded to "013" and reads slot 13, "009", so the range is "38013000" to
        ' "38013009".
        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        '001001001001
        inVerseIDmin = strBookNr & strChapterNr & "000"
        inVerseIDmax = strBookNr & strChapterNr & arrChapNbr(strChapterNr)
        '-----
        showHtmSelect()
    End Sub


    ''' <summary>
    ''' Same steps for book 39 with 4 chapters. Chapter 4 gives "39004000" to "39004006".
    ''' </summary>
    Public Sub TSButton39_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton39.Click

        Dim arrChapNbr() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If

        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton39.Text
        strBookNr = "39"
        totalChapNbr = 4

        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve arrChapNbr(totalChapNbr)

        ' Each value must keep three digits, including leading zeros such as "006". A value like
        ' "6" would make the max ID one character shorter than the min ID.
        arrChapNbr(1) = "014"
        arrChapNbr(2) = "017"
        arrChapNbr(3) = "018"
        arrChapNbr(4) = "006"

        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        '001001001001
        inVerseIDmin = strBookNr & strChapterNr & "000"
        ' Chapter 3 reads slot 3, "018", which gives "39003000" to "39003018".
        inVerseIDmax = strBookNr & strChapterNr & arrChapNbr(strChapterNr)
        '-----
        showHtmSelect()

    End Sub


    ''' <summary>
    ''' Same steps for book 40 with 28 chapters. Chapter 26 gives "40026000" to "40026075"; a typed
    ''' 30 resets to chapter 1, "40001000" to "40001025".
    ''' </summary>
    Public Sub TSButton40_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton40.Click
        Dim arrChapNbr() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If

        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton40.Text
        strBookNr = "40"
        ' Twenty-eight is the largest chapter count in these handlers and is shared only with book
        ' 44, so this table and book 44's are the longest.
        totalChapNbr = 28

        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve arrChapNbr(totalChapNbr)

        arrChapNbr(1) = "025"
        arrChapNbr(2) = "023"
        arrChapNbr(3) = "017"
        arrChapNbr(4) = "025"
        arrChapNbr(5) = "048"
        arrChapNbr(6) = "034"
        arrChapNbr(7) = "029"
        arrChapNbr(8) = "034"
        arrChapNbr(9) = "038"
        arrChapNbr(10) = "042"
        arrChapNbr(11) = "030"
        arrChapNbr(12) = "050"
        arrChapNbr(13) = "058"
        arrChapNbr(14) = "036"
        arrChapNbr(15) = "039"
        arrChapNbr(16) = "028"
        arrChapNbr(17) = "027"
        arrChapNbr(18) = "035"
        arrChapNbr(19) = "030"
        arrChapNbr(20) = "034"
        arrChapNbr(21) = "046"
        arrChapNbr(22) = "046"
        arrChapNbr(23) = "039"
        arrChapNbr(24) = "051"
        arrChapNbr(25) = "046"
        ' "075" is the largest verse count in this table. Every count must stay below 1000 to fit
        ' the three-digit verse field of the ID.
        arrChapNbr(26) = "075"
        arrChapNbr(27) = "066"
        arrChapNbr(28) = "020"

        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        '001001001001
        inVerseIDmin = strBookNr & strChapterNr & "000"
        ' Chapter 28 reads "020", which gives "40028000" to "40028020". A typed "10" pads to "010"
        ' and gives "40010000" to "40010042".
        inVerseIDmax = strBookNr & strChapterNr & arrChapNbr(strChapterNr)
        '-----
        showHtmSelect()
    End Sub


    ''' <summary>
    ''' Same steps for book 41 with 16 chapters. Chapter 14 gives "41014000" to "41014072".
    ''' </summary>
    Public Sub TSButton41_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton41.Click
        Dim arrChapNbr() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If

        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton41.Text
        strBookNr = "41"
        totalChapNbr = 16

        ' A typed "17" exceeds 16 and resets to chapter 1, which gives "41001000" to "41001045".
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve arrChapNbr(totalChapNbr)

        arrChapNbr(1) = "045"
        arrChapNbr(2) = "028"
        arrChapNbr(3) = "035"
        arrChapNbr(4) = "041"
        arrChapNbr(5) = "043"
        arrChapNbr(6) = "056"
        arrChapNbr(7) = "037"
        arrChapNbr(8) = "038"
        arrChapNbr(9) = "050"
        arrChapNbr(10) = "052"
        arrChapNbr(11) = "033"
        arrChapNbr(12) = "044"
        arrChapNbr(13) = "037"
        arrChapNbr(14) = "072"
        arrChapNbr(15) = "047"
        arrChapNbr(16) = "020"

        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        '001001001001
        inVerseIDmin = strBookNr & strChapterNr & "000"
        ' Chapter 16 reads slot 16, "020", which gives "41016000" to "41016020".
        inVerseIDmax = strBookNr & strChapterNr & arrChapNbr(strChapterNr)
        '-----
        showHtmSelect()
    End Sub


    ''' <summary>
    ''' Same steps for book 42 with 24 chapters. Chapter 1 gives "42001000" to "42001080".
    ''' </summary>
    Public Sub TSButton42_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton42.Click
        Dim arrChapNbr() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If

        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton42.Text
        strBookNr = "42"
        totalChapNbr = 24

        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve arrChapNbr(totalChapNbr)

        ' Slot 1 holds "080", the widest verse range of any chapter in these handlers.
        arrChapNbr(1) = "080"
        arrChapNbr(2) = "052"
        arrChapNbr(3) = "038"
        arrChapNbr(4) = "044"
        arrChapNbr(5) = "039"
        arrChapNbr(6) = "049"
        arrChapNbr(7) = "050"
        arrChapNbr(8) = "056"
        arrChapNbr(9) = "062"
        arrChapNbr(10) = "042"
        arrChapNbr(11) = "054"
        arrChapNbr(12) = "059"
        arrChapNbr(13) = "035"
        arrChapNbr(14) = "035"
        arrChapNbr(15) = "032"
        arrChapNbr(16) = "031"
        arrChapNbr(17) = "037"
        arrChapNbr(18) = "043"
        arrChapNbr(19) = "048"
        arrChapNbr(20) = "047"
        arrChapNbr(21) = "038"
        arrChapNbr(22) = "071"
        arrChapNbr(23) = "056"
        arrChapNbr(24) = "053"

        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        '001001001001
        inVerseIDmin = strBookNr & strChapterNr & "000"
        ' Chapter 22 reads slot 22, "071", which gives "42022000" to "42022071".
        inVerseIDmax = strBookNr & strChapterNr & arrChapNbr(strChapterNr)
        '-----
        showHtmSelect()

    End Sub


    ''' <summary>
    ''' Same steps for book 43 with 21 chapters. Chapter 6 gives "43006000" to "43006071".
    ''' </summary>
    Public Sub TSButton43_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton43.Click

        Dim arrChapNbr() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If

        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton43.Text
        strBookNr = "43"
        totalChapNbr = 21

        ' With 21 chapters, a typed "22" or higher falls back here, which gives "43001000" to
        ' "43001051".
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve arrChapNbr(totalChapNbr)

        arrChapNbr(1) = "051"
        arrChapNbr(2) = "025"
        arrChapNbr(3) = "036"
        arrChapNbr(4) = "054"
        arrChapNbr(5) = "047"
        arrChapNbr(6) = "071"
        arrChapNbr(7) = "053"
        arrChapNbr(8) = "059"
        arrChapNbr(9) = "041"
        arrChapNbr(10) = "042"
        arrChapNbr(11) = "057"
        arrChapNbr(12) = "050"
        arrChapNbr(13) = "038"
        arrChapNbr(14) = "031"
        arrChapNbr(15) = "027"
        arrChapNbr(16) = "033"
        arrChapNbr(17) = "026"
        arrChapNbr(18) = "040"
        arrChapNbr(19) = "042"
        arrChapNbr(20) = "031"
        arrChapNbr(21) = "025"

        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        '001001001001
        inVerseIDmin = strBookNr & strChapterNr & "000"
        ' Chapter 21 reads slot 21, "025", which gives "43021000" to "43021025".
        inVerseIDmax = strBookNr & strChapterNr & arrChapNbr(strChapterNr)
        '-----
        showHtmSelect()

    End Sub


    ''' <summary>
    ''' Same steps for book 44 with 28 chapters. Chapter 7 gives "44007000" to "44007060".
    ''' </summary>
    Public Sub TSButton44_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton44.Click

        Dim arrChapNbr() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If

        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton44.Text
        strBookNr = "44"
        totalChapNbr = 28

        ' A typed "29" is one past the last chapter and is reset to 1, not clamped to 28 the way
        ' the Next button clamps.
        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve arrChapNbr(totalChapNbr)

        arrChapNbr(1) = "026"
        arrChapNbr(2) = "047"
        arrChapNbr(3) = "026"
        arrChapNbr(4) = "037"
        arrChapNbr(5) = "042"
        arrChapNbr(6) = "015"
        arrChapNbr(7) = "060"
        arrChapNbr(8) = "040"
        arrChapNbr(9) = "043"
        arrChapNbr(10) = "048"
        arrChapNbr(11) = "030"
        arrChapNbr(12) = "025"
        arrChapNbr(13) = "052"
        arrChapNbr(14) = "028"
        arrChapNbr(15) = "041"
        arrChapNbr(16) = "040"
        arrChapNbr(17) = "034"
        arrChapNbr(18) = "028"
        arrChapNbr(19) = "041"
        arrChapNbr(20) = "038"
        arrChapNbr(21) = "040"
        arrChapNbr(22) = "030"
        arrChapNbr(23) = "035"
        arrChapNbr(24) = "027"
        arrChapNbr(25) = "027"
        arrChapNbr(26) = "032"
        arrChapNbr(27) = "044"
        arrChapNbr(28) = "031"

        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        '001001001001
        inVerseIDmin = strBookNr & strChapterNr & "000"
        ' Chapter 28 reads "031", which gives "44028000" to "44028031". Because the last six
        ' characters are always chapter and verse, cutting them from the right of "44028000" gives
        ' back the book "44", and the three characters after that give chapter "028".
        inVerseIDmax = strBookNr & strChapterNr & arrChapNbr(strChapterNr)
        '-----
        showHtmSelect()

    End Sub


    ''' <summary>
    ''' Same steps for book 45 with 16 chapters. Chapter 16 gives "45016000" to "45016027".
    ''' </summary>
    Public Sub TSButton45_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButton45.Click
        Dim arrChapNbr() As String

        If Not (IsNumeric(ChapterNr.Text)) Then
            Exit Sub
        End If

        If ChapterNr.Text < 1 Then
            Exit Sub
        End If

        lblBook.Text = TSButton45.Text
        strBookNr = "45"
        ' Sixteen chapters, so chapter text of one or two digits is all that reaches the padding
        ' step after the fallback.
        totalChapNbr = 16

        If ChapterNr.Text > totalChapNbr Then
            ChapterNr.Text = "1"
            strChapterNr = 1
        End If

        ReDim Preserve arrChapNbr(totalChapNbr)

        arrChapNbr(1) = "032"
        arrChapNbr(2) = "029"
        arrChapNbr(3) = "031"
        arrChapNbr(4) = "025"
        arrChapNbr(5) = "021"
        arrChapNbr(6) = "023"
        arrChapNbr(7) = "025"
        arrChapNbr(8) = "039"
        arrChapNbr(9) = "033"
        arrChapNbr(10) = "021"
        arrChapNbr(11) = "036"
        arrChapNbr(12) = "021"
        arrChapNbr(13) = "014"
        arrChapNbr(14) = "023"
        arrChapNbr(15) = "033"
        ' Slot 16 is the last one filled. It matches totalChapNbr, so every chapter that passes
        ' the fallback has a three-digit count to read.
        arrChapNbr(16) = "027"

        strChapterNr = ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" & strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" & strChapterNr
        End If

        '001001001001
        inVerseIDmin = strBookNr & strChapterNr & "000"
        ' Chapter 13 reads slot 13, "014", which gives "45013000" to "45013014".
        inVerseIDmax = strBookNr & strChapterNr & arrChapNbr(strChapterNr)
        '-----
        showHtmSelect()
    End Sub

End Class
