' Sixteen toolbar click handlers, each tying one book number from 46 to 61 to a fixed chapter
' count and a per-chapter table of three-digit suffixes. Each handler reads the chapter typed into
' ChapterNr and leaves everything untouched if that text is not numeric or is below 1. Otherwise
' it changes the label, resets an out-of-range chapter to 1, and writes the book number, chapter
' count, zero-padded chapter and an eight-character ID range into shared fields on DBTier. Only
' then does it call showHtmSelect, so the order of writing the fields first and calling second
' must be kept. The handlers differ only in button, book number, chapter count and table contents,
' so a change to the shared steps has to be made in all sixteen.
Imports System.Data.OleDb

Partial Public Class Browser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Book 46, with 16 chapters. It is commented in full as the pattern for every handler below,
    ''' which repeats these steps with different constants.
    ''' </summary>
    Public Sub TSButton46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButton46.Click

        ' Starts as Nothing, so the ReDim Preserve below is what actually allocates it. Element 0
        ' is never filled, which lets chapter N map directly to element N.
        Dim dictTotalChapterNr() As String

        ' Non-numeric text, including an empty box, exits before anything is changed. The label
        ' and every DBTier field keep the previous selection.
        If Not (IsNumeric(Me.ChapterNr.Text)) Then
            Exit Sub
        End If
        ' When a String is compared with an Integer, VB converts the text to a number. So "0" and
        ' "-3" are rejected here, also before any state changes.
        If Me.ChapterNr.Text < 1 Then
            Exit Sub
        End If

        ' From this point on, state changes. The label takes the button caption and DBTier
        ' switches to this book, even if the chapter is reset just below.
        Me.lblBook.Text = Me.TSButton46.Text
        DBTier.strBookNr = "46"
        DBTier.totalChapNbr = 16

        ' This is also a numeric comparison, so "17" counts as out of range for 16 chapters while
        ' "9" does not. The reset writes "1" into the text box itself, so the user sees it and the
        ' later read of ChapterNr.Text picks up "1".
        If Me.ChapterNr.Text > DBTier.totalChapNbr Then
            Me.ChapterNr.Text = 1
            DBTier.strChapterNr = 1

        End If
        ' Sized to totalChapNbr + 1 elements, indices 0 through 16. The table needs exactly one
        ' entry per chapter, because the validated chapter number is used directly as its index.
        ReDim Preserve dictTotalChapterNr(DBTier.totalChapNbr)
        ' Each entry is the closing three-digit suffix of that chapter's ID range. It is stored as
        ' padded text because it is concatenated into inVerseIDmax, not added to it.
        dictTotalChapterNr(1) = "031"
        dictTotalChapterNr(2) = "016"
        dictTotalChapterNr(3) = "023"
        dictTotalChapterNr(4) = "021"
        dictTotalChapterNr(5) = "013"
        dictTotalChapterNr(6) = "020"
        dictTotalChapterNr(7) = "040"
        dictTotalChapterNr(8) = "013"
        dictTotalChapterNr(9) = "027"
        dictTotalChapterNr(10) = "033"
        dictTotalChapterNr(11) = "034"
        dictTotalChapterNr(12) = "031"
        dictTotalChapterNr(13) = "013"
        dictTotalChapterNr(14) = "040"
        dictTotalChapterNr(15) = "058"
        dictTotalChapterNr(16) = "024"

        ' Padding to three characters keeps every ID the same width: "7" becomes "007" and "12"
        ' becomes "012". Text that is already three characters long, such as "007", is kept as
        ' typed.
        DBTier.strChapterNr = Me.ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If

        ' Example: chapter 3 gives strChapterNr "003". inVerseIDmin is then "46" & "003" & "000" =
        ' "46003000". For the upper end, CInt turns "003" back into 3 to look up "023", so
        ' inVerseIDmax is "46003023".
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & dictTotalChapterNr(CInt(DBTier.strChapterNr))
        ' Called last, after every DBTier field for the new selection has been written.
        showHtmSelect()

    End Sub
    ''' <summary>
    ''' Book 47, with 13 chapters; the steps match the book 46 handler.
    ''' </summary>
    Public Sub TSButton47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButton47.Click

        Dim dictTotalChapterNr() As String

        If Not (IsNumeric(Me.ChapterNr.Text)) Then
            Exit Sub
        End If
        If Me.ChapterNr.Text < 1 Then
            Exit Sub
        End If

        Me.lblBook.Text = Me.TSButton47.Text
        DBTier.strBookNr = "47"
        DBTier.totalChapNbr = 13

        ' Typing 14 here resets the box to 1, so the range becomes "47001000" to "47001024", taken
        ' from entry 1 of the table below.
        If Me.ChapterNr.Text > DBTier.totalChapNbr Then
            Me.ChapterNr.Text = 1
            DBTier.strChapterNr = 1

        End If
        ' Thirteen entries follow, for indices 1 through 13, matching totalChapNbr. A chapter
        ' count larger than the number of entries would leave a Nothing suffix at the end of the
        ' table.
        ReDim Preserve dictTotalChapterNr(DBTier.totalChapNbr)
        dictTotalChapterNr(1) = "024"
        dictTotalChapterNr(2) = "017"
        dictTotalChapterNr(3) = "018"
        dictTotalChapterNr(4) = "018"
        dictTotalChapterNr(5) = "021"
        dictTotalChapterNr(6) = "018"
        dictTotalChapterNr(7) = "016"
        dictTotalChapterNr(8) = "024"
        dictTotalChapterNr(9) = "015"
        dictTotalChapterNr(10) = "018"
        dictTotalChapterNr(11) = "033"
        dictTotalChapterNr(12) = "021"
        dictTotalChapterNr(13) = "014"
        DBTier.strChapterNr = Me.ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        ' Example: chapter 11 gives "47011000" through "47011033".
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & dictTotalChapterNr(CInt(DBTier.strChapterNr))
        showHtmSelect()

    End Sub
    ''' <summary>
    ''' Book 48, with 6 chapters.
    ''' </summary>
    Public Sub TSButton48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButton48.Click

        Dim dictTotalChapterNr() As String

        If Not (IsNumeric(Me.ChapterNr.Text)) Then
            Exit Sub
        End If
        If Me.ChapterNr.Text < 1 Then
            Exit Sub
        End If

        Me.lblBook.Text = Me.TSButton48.Text
        DBTier.strBookNr = "48"
        DBTier.totalChapNbr = 6

        ' "6" passes this check, while "7" and anything larger is reset to chapter 1.
        If Me.ChapterNr.Text > DBTier.totalChapNbr Then
            Me.ChapterNr.Text = 1
            DBTier.strChapterNr = 1

        End If
        ReDim Preserve dictTotalChapterNr(DBTier.totalChapNbr)
        dictTotalChapterNr(1) = "024"
        dictTotalChapterNr(2) = "021"
        dictTotalChapterNr(3) = "029"
        dictTotalChapterNr(4) = "031"
        dictTotalChapterNr(5) = "026"
        dictTotalChapterNr(6) = "018"

        DBTier.strChapterNr = Me.ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        ' Example: chapter 4 is padded to "004", giving "48004000" through "48004031".
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & dictTotalChapterNr(CInt(DBTier.strChapterNr))
        showHtmSelect()

    End Sub
    ''' <summary>
    ''' Book 49, with 6 chapters and its own suffix table.
    ''' </summary>
    Public Sub TSButton49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButton49.Click

        Dim dictTotalChapterNr() As String

        If Not (IsNumeric(Me.ChapterNr.Text)) Then
            Exit Sub
        End If
        If Me.ChapterNr.Text < 1 Then
            Exit Sub
        End If

        Me.lblBook.Text = Me.TSButton49.Text
        DBTier.strBookNr = "49"
        DBTier.totalChapNbr = 6

        If Me.ChapterNr.Text > DBTier.totalChapNbr Then
            Me.ChapterNr.Text = 1
            DBTier.strChapterNr = 1

        End If
        ' Six entries for indices 1 through 6; element 0 stays empty, as in every handler here.
        ReDim Preserve dictTotalChapterNr(DBTier.totalChapNbr)
        dictTotalChapterNr(1) = "023"
        dictTotalChapterNr(2) = "022"
        dictTotalChapterNr(3) = "021"
        dictTotalChapterNr(4) = "032"
        dictTotalChapterNr(5) = "033"
        dictTotalChapterNr(6) = "024"
        DBTier.strChapterNr = Me.ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        ' Example: chapter 5 gives "49005000" through "49005033".
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & dictTotalChapterNr(CInt(DBTier.strChapterNr))
        showHtmSelect()

    End Sub
    ''' <summary>
    ''' Book 50, with 4 chapters.
    ''' </summary>
    Public Sub TSButton50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButton50.Click

        Dim dictTotalChapterNr() As String

        If Not (IsNumeric(Me.ChapterNr.Text)) Then
            Exit Sub
        End If
        If Me.ChapterNr.Text < 1 Then
            Exit Sub
        End If

        Me.lblBook.Text = Me.TSButton50.Text
        DBTier.strBookNr = "50"
        DBTier.totalChapNbr = 4

        If Me.ChapterNr.Text > DBTier.totalChapNbr Then
            Me.ChapterNr.Text = 1
            DBTier.strChapterNr = 1

        End If
        ' Entries 1 and 2 hold the same suffix. Duplicates are fine, because each entry is only
        ' read for its own chapter.
        ReDim Preserve dictTotalChapterNr(DBTier.totalChapNbr)
        dictTotalChapterNr(1) = "030"
        dictTotalChapterNr(2) = "030"
        dictTotalChapterNr(3) = "021"
        dictTotalChapterNr(4) = "023"
        DBTier.strChapterNr = Me.ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        ' Example: chapter 2 gives "50002000" through "50002030".
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & dictTotalChapterNr(CInt(DBTier.strChapterNr))
        showHtmSelect()

    End Sub
    ''' <summary>
    ''' Book 51, with 4 chapters.
    ''' </summary>
    Public Sub TSButton51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButton51.Click

        Dim dictTotalChapterNr() As String

        If Not (IsNumeric(Me.ChapterNr.Text)) Then
            Exit Sub
        End If
        If Me.ChapterNr.Text < 1 Then
            Exit Sub
        End If

        Me.lblBook.Text = Me.TSButton51.Text
        DBTier.strBookNr = "51"
        DBTier.totalChapNbr = 4

        ' Anything from "5" upward is reset to chapter 1 before the table is built.
        If Me.ChapterNr.Text > DBTier.totalChapNbr Then
            Me.ChapterNr.Text = 1
            DBTier.strChapterNr = 1

        End If
        ReDim Preserve dictTotalChapterNr(DBTier.totalChapNbr)
        dictTotalChapterNr(1) = "029"
        dictTotalChapterNr(2) = "023"
        dictTotalChapterNr(3) = "025"
        dictTotalChapterNr(4) = "018"
        DBTier.strChapterNr = Me.ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        ' Example: chapter 3 gives "51003000" through "51003025".
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & dictTotalChapterNr(CInt(DBTier.strChapterNr))
        showHtmSelect()

    End Sub
    ''' <summary>
    ''' Book 52, with 5 chapters.
    ''' </summary>
    Public Sub TSButton52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButton52.Click

        Dim dictTotalChapterNr() As String

        If Not (IsNumeric(Me.ChapterNr.Text)) Then
            Exit Sub
        End If
        If Me.ChapterNr.Text < 1 Then
            Exit Sub
        End If

        Me.lblBook.Text = Me.TSButton52.Text
        DBTier.strBookNr = "52"
        DBTier.totalChapNbr = 5

        If Me.ChapterNr.Text > DBTier.totalChapNbr Then
            Me.ChapterNr.Text = 1
            DBTier.strChapterNr = 1

        End If
        ReDim Preserve dictTotalChapterNr(DBTier.totalChapNbr)
        ' The suffix for chapter 1 is "010". Its leading zero must stay, or the upper ID would be
        ' one character short of the lower one.
        dictTotalChapterNr(1) = "010"
        dictTotalChapterNr(2) = "020"
        dictTotalChapterNr(3) = "013"
        dictTotalChapterNr(4) = "018"
        dictTotalChapterNr(5) = "028"
        DBTier.strChapterNr = Me.ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        ' Example: chapter 1 gives "52001000" through "52001010".
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & dictTotalChapterNr(CInt(DBTier.strChapterNr))
        showHtmSelect()

    End Sub
    ''' <summary>
    ''' Book 53, with 3 chapters.
    ''' </summary>
    Public Sub TSButton53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButton53.Click

        Dim dictTotalChapterNr() As String

        If Not (IsNumeric(Me.ChapterNr.Text)) Then
            Exit Sub
        End If
        If Me.ChapterNr.Text < 1 Then
            Exit Sub
        End If

        Me.lblBook.Text = Me.TSButton53.Text
        DBTier.strBookNr = "53"
        DBTier.totalChapNbr = 3

        If Me.ChapterNr.Text > DBTier.totalChapNbr Then
            Me.ChapterNr.Text = 1
            DBTier.strChapterNr = 1

        End If
        ' Three entries, for indices 1 through 3.
        ReDim Preserve dictTotalChapterNr(DBTier.totalChapNbr)
        dictTotalChapterNr(1) = "012"
        dictTotalChapterNr(2) = "017"
        dictTotalChapterNr(3) = "018"
        DBTier.strChapterNr = Me.ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        ' Example: chapter 2 gives "53002000" through "53002017".
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & dictTotalChapterNr(CInt(DBTier.strChapterNr))
        showHtmSelect()

    End Sub
    ''' <summary>
    ''' Book 54, with 6 chapters.
    ''' </summary>
    Public Sub TSButton54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButton54.Click

        Dim dictTotalChapterNr() As String

        If Not (IsNumeric(Me.ChapterNr.Text)) Then
            Exit Sub
        End If
        If Me.ChapterNr.Text < 1 Then
            Exit Sub
        End If

        Me.lblBook.Text = Me.TSButton54.Text
        DBTier.strBookNr = "54"
        DBTier.totalChapNbr = 6

        ' "6" passes this check; "7" resets the box to 1.
        If Me.ChapterNr.Text > DBTier.totalChapNbr Then
            Me.ChapterNr.Text = 1
            DBTier.strChapterNr = 1

        End If
        ReDim Preserve dictTotalChapterNr(DBTier.totalChapNbr)
        dictTotalChapterNr(1) = "020"
        dictTotalChapterNr(2) = "015"
        dictTotalChapterNr(3) = "016"
        dictTotalChapterNr(4) = "016"
        dictTotalChapterNr(5) = "025"
        dictTotalChapterNr(6) = "021"
        DBTier.strChapterNr = Me.ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        ' Example: chapter 6 gives "54006000" through "54006021".
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & dictTotalChapterNr(CInt(DBTier.strChapterNr))
        showHtmSelect()

    End Sub
    ''' <summary>
    ''' Book 55, with 4 chapters.
    ''' </summary>
    Public Sub TSButton55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButton55.Click

        Dim dictTotalChapterNr() As String

        If Not (IsNumeric(Me.ChapterNr.Text)) Then
            Exit Sub
        End If
        If Me.ChapterNr.Text < 1 Then
            Exit Sub
        End If

        Me.lblBook.Text = Me.TSButton55.Text
        DBTier.strBookNr = "55"
        DBTier.totalChapNbr = 4

        ' Out-of-range input is reset to 1, so the smallest reachable range here is "55001000" to
        ' "55001018".
        If Me.ChapterNr.Text > DBTier.totalChapNbr Then
            Me.ChapterNr.Text = 1
            DBTier.strChapterNr = 1

        End If
        ReDim Preserve dictTotalChapterNr(DBTier.totalChapNbr)
        dictTotalChapterNr(1) = "018"
        dictTotalChapterNr(2) = "026"
        dictTotalChapterNr(3) = "017"
        dictTotalChapterNr(4) = "022"
        DBTier.strChapterNr = Me.ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        ' Example: chapter 2 gives "55002000" through "55002026".
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & dictTotalChapterNr(CInt(DBTier.strChapterNr))
        showHtmSelect()

    End Sub

    ''' <summary>
    ''' Book 56, with 3 chapters.
    ''' </summary>
    Public Sub TSButton56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButton56.Click

        Dim dictTotalChapterNr() As String

        If Not (IsNumeric(Me.ChapterNr.Text)) Then
            Exit Sub
        End If
        If Me.ChapterNr.Text < 1 Then
            Exit Sub
        End If

        Me.lblBook.Text = Me.TSButton56.Text
        DBTier.strBookNr = "56"
        DBTier.totalChapNbr = 3

        If Me.ChapterNr.Text > DBTier.totalChapNbr Then
            Me.ChapterNr.Text = 1
            DBTier.strChapterNr = 1

        End If
        ' Three entries; entries 2 and 3 share the same suffix.
        ReDim Preserve dictTotalChapterNr(DBTier.totalChapNbr)
        dictTotalChapterNr(1) = "016"
        dictTotalChapterNr(2) = "015"
        dictTotalChapterNr(3) = "015"
        DBTier.strChapterNr = Me.ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        ' Example: chapter 3 gives "56003000" through "56003015".
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & dictTotalChapterNr(CInt(DBTier.strChapterNr))
        showHtmSelect()

    End Sub
    ''' <summary>
    ''' Book 57, the only handler here with a single chapter.
    ''' </summary>
    Public Sub TSButton57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButton57.Click

        Dim dictTotalChapterNr() As String

        If Not (IsNumeric(Me.ChapterNr.Text)) Then
            Exit Sub
        End If
        If Me.ChapterNr.Text < 1 Then
            Exit Sub
        End If

        Me.lblBook.Text = Me.TSButton57.Text
        DBTier.strBookNr = "57"
        DBTier.totalChapNbr = 1

        ' Any number above 1 is reset to 1. Together with the below-1 exit, this means the only
        ' reachable range is "57001000" to "57001025".
        If Me.ChapterNr.Text > DBTier.totalChapNbr Then
            Me.ChapterNr.Text = 1
            DBTier.strChapterNr = 1

        End If
        ' A two-element array, of which only index 1 is used.
        ReDim Preserve dictTotalChapterNr(DBTier.totalChapNbr)
        dictTotalChapterNr(1) = "025"
        DBTier.strChapterNr = Me.ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        ' CInt("001") is 1, which is the one valid index in this table.
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & dictTotalChapterNr(CInt(DBTier.strChapterNr))
        showHtmSelect()

    End Sub
    ''' <summary>
    ''' Book 58, with 13 chapters, the same count as book 47 but with a different suffix table.
    ''' </summary>
    Public Sub TSButton58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButton58.Click

        Dim dictTotalChapterNr() As String

        If Not (IsNumeric(Me.ChapterNr.Text)) Then
            Exit Sub
        End If
        If Me.ChapterNr.Text < 1 Then
            Exit Sub
        End If

        Me.lblBook.Text = Me.TSButton58.Text
        DBTier.strBookNr = "58"
        DBTier.totalChapNbr = 13

        If Me.ChapterNr.Text > DBTier.totalChapNbr Then
            Me.ChapterNr.Text = 1
            DBTier.strChapterNr = 1

        End If
        ' Thirteen entries, for indices 1 through 13.
        ReDim Preserve dictTotalChapterNr(DBTier.totalChapNbr)
        dictTotalChapterNr(1) = "014"
        dictTotalChapterNr(2) = "018"
        dictTotalChapterNr(3) = "019"
        dictTotalChapterNr(4) = "016"
        dictTotalChapterNr(5) = "014"
        dictTotalChapterNr(6) = "020"
        dictTotalChapterNr(7) = "028"
        dictTotalChapterNr(8) = "013"
        dictTotalChapterNr(9) = "028"
        dictTotalChapterNr(10) = "039"
        dictTotalChapterNr(11) = "040"
        dictTotalChapterNr(12) = "029"
        dictTotalChapterNr(13) = "025"
        DBTier.strChapterNr = Me.ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        ' Example: "10" is two characters and so becomes "010", giving "58010000" through
        ' "58010039".
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & dictTotalChapterNr(CInt(DBTier.strChapterNr))
        showHtmSelect()

    End Sub
    ''' <summary>
    ''' Book 59, with 5 chapters.
    ''' </summary>
    Public Sub TSButton59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButton59.Click

        Dim dictTotalChapterNr() As String

        If Not (IsNumeric(Me.ChapterNr.Text)) Then
            Exit Sub
        End If
        If Me.ChapterNr.Text < 1 Then
            Exit Sub
        End If

        Me.lblBook.Text = Me.TSButton59.Text
        DBTier.strBookNr = "59"
        DBTier.totalChapNbr = 5

        ' "5" passes this check; "6" or more resets the box to 1.
        If Me.ChapterNr.Text > DBTier.totalChapNbr Then
            Me.ChapterNr.Text = 1
            DBTier.strChapterNr = 1

        End If
        ReDim Preserve dictTotalChapterNr(DBTier.totalChapNbr)
        dictTotalChapterNr(1) = "027"
        dictTotalChapterNr(2) = "026"
        dictTotalChapterNr(3) = "018"
        dictTotalChapterNr(4) = "017"
        dictTotalChapterNr(5) = "020"
        DBTier.strChapterNr = Me.ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        ' Example: chapter 4 gives "59004000" through "59004017".
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & dictTotalChapterNr(CInt(DBTier.strChapterNr))
        showHtmSelect()

    End Sub
    ''' <summary>
    ''' Book 60, with 5 chapters.
    ''' </summary>
    Public Sub TSButton60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButton60.Click

        Dim dictTotalChapterNr() As String

        If Not (IsNumeric(Me.ChapterNr.Text)) Then
            Exit Sub
        End If
        If Me.ChapterNr.Text < 1 Then
            Exit Sub
        End If

        Me.lblBook.Text = Me.TSButton60.Text
        DBTier.strBookNr = "60"
        DBTier.totalChapNbr = 5

        If Me.ChapterNr.Text > DBTier.totalChapNbr Then
            Me.ChapterNr.Text = 1
            DBTier.strChapterNr = 1

        End If
        ' Five entries; entries 1 and 2 share the same suffix.
        ReDim Preserve dictTotalChapterNr(DBTier.totalChapNbr)
        dictTotalChapterNr(1) = "025"
        dictTotalChapterNr(2) = "025"
        dictTotalChapterNr(3) = "022"
        dictTotalChapterNr(4) = "019"
        dictTotalChapterNr(5) = "014"
        DBTier.strChapterNr = Me.ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        ' Example: chapter 5 gives "60005000" through "60005014".
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & dictTotalChapterNr(CInt(DBTier.strChapterNr))
        showHtmSelect()

    End Sub

    ''' <summary>
    ''' Book 61, with 3 chapters, the highest book number handled in this file.
    ''' </summary>
    Public Sub TSButton61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButton61.Click

        Dim dictTotalChapterNr() As String

        If Not (IsNumeric(Me.ChapterNr.Text)) Then
            Exit Sub
        End If
        If Me.ChapterNr.Text < 1 Then
            Exit Sub
        End If

        Me.lblBook.Text = Me.TSButton61.Text
        DBTier.strBookNr = "61"
        DBTier.totalChapNbr = 3

        ' "3" passes this check; "4" or more resets the box to 1.
        If Me.ChapterNr.Text > DBTier.totalChapNbr Then
            Me.ChapterNr.Text = 1
            DBTier.strChapterNr = 1

        End If
        ReDim Preserve dictTotalChapterNr(DBTier.totalChapNbr)
        dictTotalChapterNr(1) = "021"
        dictTotalChapterNr(2) = "022"
        dictTotalChapterNr(3) = "018"
        DBTier.strChapterNr = Me.ChapterNr.Text
        If Len(DBTier.strChapterNr) = 1 Then
            DBTier.strChapterNr = "00" & DBTier.strChapterNr
        ElseIf Len(DBTier.strChapterNr) = 2 Then
            DBTier.strChapterNr = "0" & DBTier.strChapterNr
        End If
        DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
        ' Example: chapter 1 gives "61001000" through "61001021".
        DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & dictTotalChapterNr(CInt(DBTier.strChapterNr))
        showHtmSelect()

    End Sub

    ''' <summary>
    ''' Declaring these buttons WithEvents is what lets the Handles clauses above bind each click to
    ''' its handler. The order of the declarations has no effect on that binding.
    ''' </summary>
    Friend WithEvents TSButton49 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton58 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton46 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton47 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton48 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton50 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton51 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton52 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton53 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton54 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton55 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton56 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton57 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton59 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton60 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton61 As System.Windows.Forms.ToolStripButton
End Class
