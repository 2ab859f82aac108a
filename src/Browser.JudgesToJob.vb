' Each toolbar button's Click handler turns the chapter typed in ChapterNr into a pair of lower
' and upper ID strings for one fixed book number, then calls showHtmSelect. The handlers all
' follow the same steps. They differ only in the button, the book number string, the chapter count
' and the per-chapter table of three-digit upper suffixes. Results pass through the class-level
' fields strBookNr, totalChapNbr, strChapterNr, inVerseIDmin and inVerseIDmax, and these must all
' be set before showHtmSelect runs. Input that is not numeric or is below 1 is ignored, and a
' chapter above the book's count is reset to 1 first.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Data   'Add the system.data.dll reference using project properties
Imports System.Data.OleDb
Imports System.Media
Imports System.Text.Encoding


Partial Public Class Browser
    Inherits System.Windows.Forms.Form

#Region "Variables Declaration"

    ''' <summary>
    ''' Toolbar buttons, one per book number, each wired to its own Click handler below; TSButton13
    ''' is declared out of order but behaves like the rest.
    ''' </summary>
    Friend WithEvents TSButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton13 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Receives the caption of whichever book button was last accepted, so it keeps its old text
    ''' when a click is ignored.
    ''' </summary>
    Friend WithEvents lblBook As System.Windows.Forms.Label
    ''' <summary>
    ''' Chapter input shared by every handler; a handler may overwrite it with "1" when the value
    ''' exceeds that book's chapter count.
    ''' </summary>
    Friend WithEvents ChapterNr As System.Windows.Forms.TextBox
#End Region

#Region "Window Load and Click"
    ''' <summary>
    ''' Book "7" with 21 chapters; for chapter 3 the text is padded to "003", giving IDs "7003000"
    ''' to "7003031".
    ''' </summary>
    Public Sub TSButton7_Click(sender As Object, e As EventArgs) Handles TSButton7.Click
        ' Local table rebuilt on every click; only indexes 1 through totalChapNbr are filled.
        Dim aryMaxVrsNumbers() As String  'Used for Array
        ' Empty branch: non-numeric text such as "abc" or "" leaves the label, the fields and the
        ' view unchanged and skips showHtmSelect.
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf CDbl(ChapterNr.Text) < 1 Then
        Else
            ' The label copies the button caption, so it follows whatever text the button shows.
            lblBook.Text = TSButton7.Text
            ' strBookNr becomes the leading part of both IDs; totalChapNbr bounds the accepted
            ' chapter and sizes the table.
            strBookNr = "7" : totalChapNbr = 21
            ' For example "25" exceeds 21, so the box becomes "1" and every later step works on
            ' chapter 1.
            If CDbl(ChapterNr.Text) > totalChapNbr Then  'User declaire chapter too high, move back to ch.1
                ChapterNr.Text = "1" : strChapterNr = 1 : End If
            ' The array has no elements yet, so Preserve keeps nothing and this just allocates
            ' indexes 0 to totalChapNbr; index 0 is never read because chapters below 1 were
            ' rejected.
            ReDim Preserve aryMaxVrsNumbers(totalChapNbr)
            ' Indexed by chapter number; each entry is exactly three characters, so the upper ID
            ' has the same length as the lower one ending in "000".
            aryMaxVrsNumbers(1) = "036"
            aryMaxVrsNumbers(2) = "023"
            aryMaxVrsNumbers(3) = "031"
            aryMaxVrsNumbers(4) = "024"
            aryMaxVrsNumbers(5) = "031"
            aryMaxVrsNumbers(6) = "040"
            aryMaxVrsNumbers(7) = "025"
            aryMaxVrsNumbers(8) = "035"
            aryMaxVrsNumbers(9) = "057"
            aryMaxVrsNumbers(10) = "018"
            aryMaxVrsNumbers(11) = "040"
            aryMaxVrsNumbers(12) = "015"
            aryMaxVrsNumbers(13) = "025"
            aryMaxVrsNumbers(14) = "020"
            aryMaxVrsNumbers(15) = "020"
            aryMaxVrsNumbers(16) = "031"
            aryMaxVrsNumbers(17) = "013"
            aryMaxVrsNumbers(18) = "031"
            aryMaxVrsNumbers(19) = "030"
            aryMaxVrsNumbers(20) = "048"
            aryMaxVrsNumbers(21) = "025"
            ' Re-read from the text box, which replaces the numeric 1 set during a reset with the
            ' box's "1" and picks up any reset made above.
            strChapterNr = ChapterNr.Text
            ' Zero-pads to three characters: "9" becomes "009" and "14" becomes "014"; text of
            ' three or more characters, such as "010" or "2.5", is kept as typed.
            If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr
            If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
            ' Lower bound ends in "000"; chapter 9 gives "7" & "009" & "000" = "7009000".
            inVerseIDmin = strBookNr & strChapterNr & "000"
            ' The padded string is used as the array index and converted to a number, so "009"
            ' reads entry 9 and the upper bound is "7009057".
            inVerseIDmax = strBookNr & strChapterNr & aryMaxVrsNumbers(strChapterNr)

            ' Called only after all five fields are set, because it works from them; an ignored
            ' click never reaches it.
            showHtmSelect()
        End If
    End Sub
    ''' <summary>
    ''' Book "8" with only 4 chapters; typing "5" resets the box to "1", giving "8001000" to
    ''' "8001022".
    ''' </summary>
    Public Sub TSButton8_Click(sender As Object, e As EventArgs) Handles TSButton8.Click
        Dim aryMaxVrsNumbers() As String  'Used for Array
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf CDbl(ChapterNr.Text) < 1 Then
        Else
            lblBook.Text = TSButton8.Text
            strBookNr = "8" : totalChapNbr = 4
            ' With a count of 4, any value from 4.0001 upward is treated as too high.
            If CDbl(ChapterNr.Text) > totalChapNbr Then  'User declaire chapter too high, move back to ch.1
                ChapterNr.Text = "1" : strChapterNr = 1 : End If
            ' Allocates indexes 0 to 4, matching the four entries filled below.
            ReDim Preserve aryMaxVrsNumbers(totalChapNbr)
            aryMaxVrsNumbers(1) = "022"
            aryMaxVrsNumbers(2) = "023"
            aryMaxVrsNumbers(3) = "018"
            aryMaxVrsNumbers(4) = "022"
            strChapterNr = ChapterNr.Text
            If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr
            If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
            inVerseIDmin = strBookNr & strChapterNr & "000"
            ' For chapter 2 this reads entry 2 and yields "8002023".
            inVerseIDmax = strBookNr & strChapterNr & aryMaxVrsNumbers(strChapterNr)

            showHtmSelect()
        End If
    End Sub
    ''' <summary>
    ''' Book "9" with 31 chapters; chapter 17 gives "9017000" to "9017058".
    ''' </summary>
    Public Sub TSButton9_Click(sender As Object, e As EventArgs) Handles TSButton9.Click
        Dim aryMaxVrsNumbers() As String  'Used for Array
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf CDbl(ChapterNr.Text) < 1 Then
        Else
            lblBook.Text = TSButton9.Text
            strBookNr = "9" : totalChapNbr = 31
            ' Chapter 31 is the highest accepted here; "32" falls back to chapter 1.
            If CDbl(ChapterNr.Text) > totalChapNbr Then  'User declaire chapter too high, move back to ch.1
                ChapterNr.Text = "1" : strChapterNr = 1 : End If
            ReDim Preserve aryMaxVrsNumbers(totalChapNbr)
            aryMaxVrsNumbers(1) = "028"
            aryMaxVrsNumbers(2) = "036"
            aryMaxVrsNumbers(3) = "021"
            aryMaxVrsNumbers(4) = "022"
            aryMaxVrsNumbers(5) = "012"
            aryMaxVrsNumbers(6) = "021"
            aryMaxVrsNumbers(7) = "017"
            aryMaxVrsNumbers(8) = "022"
            aryMaxVrsNumbers(9) = "027"
            aryMaxVrsNumbers(10) = "027"
            aryMaxVrsNumbers(11) = "015"
            aryMaxVrsNumbers(12) = "025"
            aryMaxVrsNumbers(13) = "023"
            aryMaxVrsNumbers(14) = "052"
            aryMaxVrsNumbers(15) = "035"
            aryMaxVrsNumbers(16) = "023"
            aryMaxVrsNumbers(17) = "058"
            aryMaxVrsNumbers(18) = "030"
            aryMaxVrsNumbers(19) = "024"
            aryMaxVrsNumbers(20) = "042"
            aryMaxVrsNumbers(21) = "015"
            aryMaxVrsNumbers(22) = "023"
            aryMaxVrsNumbers(23) = "029"
            aryMaxVrsNumbers(24) = "022"
            aryMaxVrsNumbers(25) = "044"
            aryMaxVrsNumbers(26) = "025"
            aryMaxVrsNumbers(27) = "012"
            aryMaxVrsNumbers(28) = "025"
            aryMaxVrsNumbers(29) = "011"
            aryMaxVrsNumbers(30) = "031"
            aryMaxVrsNumbers(31) = "013"
            strChapterNr = ChapterNr.Text
            ' Chapter "17" has two characters, so only one zero is added, giving "017".
            If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr
            If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
            inVerseIDmin = strBookNr & strChapterNr & "000"
            ' Entry 17 holds "058", so the upper ID is "9017058".
            inVerseIDmax = strBookNr & strChapterNr & aryMaxVrsNumbers(strChapterNr)

            showHtmSelect()
        End If
    End Sub
    ''' <summary>
    ''' Book "10" has two digits, so its IDs are eight characters long: chapter 22 gives "10022000"
    ''' to "10022051".
    ''' </summary>
    Public Sub TSButton10_Click(sender As Object, e As EventArgs) Handles TSButton10.Click
        Dim aryMaxVrsNumbers() As String  'Used for Array
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf CDbl(ChapterNr.Text) < 1 Then
        Else
            lblBook.Text = TSButton10.Text
            ' The two-character book string is prepended as-is, with no padding of its own.
            strBookNr = "10" : totalChapNbr = 24
            If CDbl(ChapterNr.Text) > totalChapNbr Then  'User declaire chapter too high, move back to ch.1
                ChapterNr.Text = "1" : strChapterNr = 1 : End If
            ReDim Preserve aryMaxVrsNumbers(totalChapNbr)
            aryMaxVrsNumbers(1) = "027"
            aryMaxVrsNumbers(2) = "032"
            aryMaxVrsNumbers(3) = "039"
            aryMaxVrsNumbers(4) = "012"
            aryMaxVrsNumbers(5) = "025"
            aryMaxVrsNumbers(6) = "023"
            aryMaxVrsNumbers(7) = "029"
            aryMaxVrsNumbers(8) = "018"
            aryMaxVrsNumbers(9) = "013"
            aryMaxVrsNumbers(10) = "019"
            aryMaxVrsNumbers(11) = "027"
            aryMaxVrsNumbers(12) = "031"
            aryMaxVrsNumbers(13) = "039"
            aryMaxVrsNumbers(14) = "033"
            aryMaxVrsNumbers(15) = "037"
            aryMaxVrsNumbers(16) = "023"
            aryMaxVrsNumbers(17) = "029"
            aryMaxVrsNumbers(18) = "033"
            aryMaxVrsNumbers(19) = "043"
            aryMaxVrsNumbers(20) = "026"
            aryMaxVrsNumbers(21) = "022"
            aryMaxVrsNumbers(22) = "051"
            aryMaxVrsNumbers(23) = "039"
            aryMaxVrsNumbers(24) = "025"
            strChapterNr = ChapterNr.Text
            If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr
            If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
            inVerseIDmin = strBookNr & strChapterNr & "000"
            ' Index "022" converts to 22, which selects "051".
            inVerseIDmax = strBookNr & strChapterNr & aryMaxVrsNumbers(strChapterNr)

            showHtmSelect()
        End If
    End Sub
    ''' <summary>
    ''' Book "11" with 22 chapters; chapter 8 gives "11008000" to "11008066".
    ''' </summary>
    Public Sub TSButton11_Click(sender As Object, e As EventArgs) Handles TSButton11.Click
        Dim aryMaxVrsNumbers() As String  'Used for Array
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf CDbl(ChapterNr.Text) < 1 Then
        Else
            lblBook.Text = TSButton11.Text
            strBookNr = "11" : totalChapNbr = 22
            If CDbl(ChapterNr.Text) > totalChapNbr Then  'User declaire chapter too high, move back to ch.1
                ' Resetting the box to "1" also means a later click on any other book starts from
                ' chapter 1.
                ChapterNr.Text = "1" : strChapterNr = 1 : End If
            ReDim Preserve aryMaxVrsNumbers(totalChapNbr)
            aryMaxVrsNumbers(1) = "053"
            aryMaxVrsNumbers(2) = "046"
            aryMaxVrsNumbers(3) = "028"
            aryMaxVrsNumbers(4) = "034"
            aryMaxVrsNumbers(5) = "018"
            aryMaxVrsNumbers(6) = "038"
            aryMaxVrsNumbers(7) = "051"
            aryMaxVrsNumbers(8) = "066"
            aryMaxVrsNumbers(9) = "028"
            aryMaxVrsNumbers(10) = "029"
            aryMaxVrsNumbers(11) = "043"
            aryMaxVrsNumbers(12) = "033"
            aryMaxVrsNumbers(13) = "034"
            aryMaxVrsNumbers(14) = "031"
            aryMaxVrsNumbers(15) = "034"
            aryMaxVrsNumbers(16) = "034"
            aryMaxVrsNumbers(17) = "024"
            aryMaxVrsNumbers(18) = "046"
            aryMaxVrsNumbers(19) = "021"
            aryMaxVrsNumbers(20) = "043"
            aryMaxVrsNumbers(21) = "029"
            aryMaxVrsNumbers(22) = "053"
            strChapterNr = ChapterNr.Text
            If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr
            If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
            inVerseIDmin = strBookNr & strChapterNr & "000"
            ' Entry 22 is the last filled; a chapter above 22 never reaches this line because of
            ' the reset.
            inVerseIDmax = strBookNr & strChapterNr & aryMaxVrsNumbers(strChapterNr)

            showHtmSelect()
        End If
    End Sub
    ''' <summary>
    ''' Book "12" with 25 chapters; chapter 25 gives "12025000" to "12025030".
    ''' </summary>
    Public Sub TSButton12_Click(sender As Object, e As EventArgs) Handles TSButton12.Click
        Dim aryMaxVrsNumbers() As String  'Used for Array
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf CDbl(ChapterNr.Text) < 1 Then
        Else
            lblBook.Text = TSButton12.Text
            strBookNr = "12" : totalChapNbr = 25
            ' "26" resets to chapter 1, which yields "12001000" to "12001018".
            If CDbl(ChapterNr.Text) > totalChapNbr Then  'User declaire chapter too high, move back to ch.1
                ChapterNr.Text = "1" : strChapterNr = 1 : End If
            ReDim Preserve aryMaxVrsNumbers(totalChapNbr)
            aryMaxVrsNumbers(1) = "018"
            aryMaxVrsNumbers(2) = "025"
            aryMaxVrsNumbers(3) = "027"
            aryMaxVrsNumbers(4) = "044"
            aryMaxVrsNumbers(5) = "027"
            aryMaxVrsNumbers(6) = "033"
            aryMaxVrsNumbers(7) = "020"
            aryMaxVrsNumbers(8) = "029"
            aryMaxVrsNumbers(9) = "037"
            aryMaxVrsNumbers(10) = "036"
            aryMaxVrsNumbers(11) = "021"
            aryMaxVrsNumbers(12) = "021"
            aryMaxVrsNumbers(13) = "025"
            aryMaxVrsNumbers(14) = "029"
            aryMaxVrsNumbers(15) = "038"
            aryMaxVrsNumbers(16) = "020"
            aryMaxVrsNumbers(17) = "041"
            aryMaxVrsNumbers(18) = "037"
            aryMaxVrsNumbers(19) = "037"
            aryMaxVrsNumbers(20) = "021"
            aryMaxVrsNumbers(21) = "026"
            aryMaxVrsNumbers(22) = "020"
            aryMaxVrsNumbers(23) = "037"
            aryMaxVrsNumbers(24) = "020"
            aryMaxVrsNumbers(25) = "030"
            strChapterNr = ChapterNr.Text
            If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr
            If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
            inVerseIDmin = strBookNr & strChapterNr & "000"
            ' Chapter "4" pads to "004" and reads entry 4, giving "12004044".
            inVerseIDmax = strBookNr & strChapterNr & aryMaxVrsNumbers(strChapterNr)

            showHtmSelect()
        End If
    End Sub
    ''' <summary>
    ''' Book "13" with 29 chapters; chapter 20 gives "13020000" to "13020008".
    ''' </summary>
    Public Sub TSButton13_Click(sender As Object, e As EventArgs) Handles TSButton13.Click
        Dim aryMaxVrsNumbers() As String  'Used for Array
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf CDbl(ChapterNr.Text) < 1 Then
        Else
            lblBook.Text = TSButton13.Text
            strBookNr = "13" : totalChapNbr = 29
            If CDbl(ChapterNr.Text) > totalChapNbr Then  'User declaire chapter too high, move back to ch.1
                ChapterNr.Text = "1" : strChapterNr = 1 : End If
            ReDim Preserve aryMaxVrsNumbers(totalChapNbr)
            ' Same table as the other handlers, written five entries per line with colons;
            ' position in the line does not matter, only the index.
            aryMaxVrsNumbers(1) = "054" : aryMaxVrsNumbers(2) = "055" : aryMaxVrsNumbers(3) = "024" : aryMaxVrsNumbers(4) = "043" : aryMaxVrsNumbers(5) = "026"
            aryMaxVrsNumbers(6) = "081" : aryMaxVrsNumbers(7) = "040" : aryMaxVrsNumbers(8) = "040" : aryMaxVrsNumbers(9) = "044" : aryMaxVrsNumbers(10) = "014"
            aryMaxVrsNumbers(11) = "047" : aryMaxVrsNumbers(12) = "040" : aryMaxVrsNumbers(13) = "014" : aryMaxVrsNumbers(14) = "017" : aryMaxVrsNumbers(15) = "029"
            aryMaxVrsNumbers(16) = "043" : aryMaxVrsNumbers(17) = "027" : aryMaxVrsNumbers(18) = "017" : aryMaxVrsNumbers(19) = "019" : aryMaxVrsNumbers(20) = "008"
            aryMaxVrsNumbers(21) = "031" : aryMaxVrsNumbers(22) = "019" : aryMaxVrsNumbers(23) = "032" : aryMaxVrsNumbers(24) = "031" : aryMaxVrsNumbers(25) = "031"
            ' This line fills 26 to 29, so all 29 chapters have an entry.
            aryMaxVrsNumbers(26) = "032" : aryMaxVrsNumbers(27) = "034" : aryMaxVrsNumbers(28) = "021" : aryMaxVrsNumbers(29) = "030"
            strChapterNr = ChapterNr.Text
            If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr
            If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
            inVerseIDmin = strBookNr & strChapterNr & "000"
            ' For chapter 6 this reads "081", giving "13006081".
            inVerseIDmax = strBookNr & strChapterNr & aryMaxVrsNumbers(strChapterNr)

            showHtmSelect()
        End If
    End Sub
    ''' <summary>
    ''' Book "14" with 36 chapters; chapter 27 gives "14027000" to "14027009".
    ''' </summary>
    Public Sub TSButton14_Click(sender As Object, e As EventArgs) Handles TSButton14.Click
        Dim aryMaxVrsNumbers() As String  'Used for Array
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf CDbl(ChapterNr.Text) < 1 Then
        Else
            lblBook.Text = TSButton14.Text
            strBookNr = "14" : totalChapNbr = 36
            ' "37" exceeds 36 and is reset to 1; "36" is accepted.
            If CDbl(ChapterNr.Text) > totalChapNbr Then  'User declaire chapter too high, move back to ch.1
                ChapterNr.Text = "1" : strChapterNr = 1 : End If
            ReDim Preserve aryMaxVrsNumbers(totalChapNbr)
            aryMaxVrsNumbers(1) = "017" : aryMaxVrsNumbers(2) = "018" : aryMaxVrsNumbers(3) = "017" : aryMaxVrsNumbers(4) = "022" : aryMaxVrsNumbers(5) = "014"
            aryMaxVrsNumbers(6) = "042" : aryMaxVrsNumbers(7) = "022" : aryMaxVrsNumbers(8) = "018" : aryMaxVrsNumbers(9) = "031" : aryMaxVrsNumbers(10) = "019"
            aryMaxVrsNumbers(11) = "023" : aryMaxVrsNumbers(12) = "016" : aryMaxVrsNumbers(13) = "022" : aryMaxVrsNumbers(14) = "015" : aryMaxVrsNumbers(15) = "019"
            aryMaxVrsNumbers(16) = "014" : aryMaxVrsNumbers(17) = "019" : aryMaxVrsNumbers(18) = "034" : aryMaxVrsNumbers(19) = "011" : aryMaxVrsNumbers(20) = "037"
            aryMaxVrsNumbers(21) = "020" : aryMaxVrsNumbers(22) = "012" : aryMaxVrsNumbers(23) = "021" : aryMaxVrsNumbers(24) = "027" : aryMaxVrsNumbers(25) = "028"
            aryMaxVrsNumbers(26) = "023" : aryMaxVrsNumbers(27) = "009" : aryMaxVrsNumbers(28) = "027" : aryMaxVrsNumbers(29) = "036" : aryMaxVrsNumbers(30) = "027"
            aryMaxVrsNumbers(31) = "021" : aryMaxVrsNumbers(32) = "033" : aryMaxVrsNumbers(33) = "025" : aryMaxVrsNumbers(34) = "033" : aryMaxVrsNumbers(35) = "027"
            ' Entry 36 completes the table up to totalChapNbr.
            aryMaxVrsNumbers(36) = "023"
            strChapterNr = ChapterNr.Text
            If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr
            If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
            inVerseIDmin = strBookNr & strChapterNr & "000"
            ' Chapter 36 selects "023", giving "14036023".
            inVerseIDmax = strBookNr & strChapterNr & aryMaxVrsNumbers(strChapterNr)

            showHtmSelect()
        End If
    End Sub
    ''' <summary>
    ''' Book "15" with 10 chapters; chapter "10" has two characters and pads to "010", giving
    ''' "15010000" to "15010044".
    ''' </summary>
    Public Sub TSButton15_Click(sender As Object, e As EventArgs) Handles TSButton15.Click
        Dim aryMaxVrsNumbers() As String  'Used for Array
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf CDbl(ChapterNr.Text) < 1 Then
        Else
            lblBook.Text = TSButton15.Text
            strBookNr = "15" : totalChapNbr = 10
            ' "11" or higher resets to chapter 1.
            If CDbl(ChapterNr.Text) > totalChapNbr Then  'User declaire chapter too high, move back to ch.1
                ChapterNr.Text = "1" : strChapterNr = 1 : End If
            ReDim Preserve aryMaxVrsNumbers(totalChapNbr)
            aryMaxVrsNumbers(1) = "011" : aryMaxVrsNumbers(2) = "070" : aryMaxVrsNumbers(3) = "013" : aryMaxVrsNumbers(4) = "024" : aryMaxVrsNumbers(5) = "017"
            aryMaxVrsNumbers(6) = "022" : aryMaxVrsNumbers(7) = "028" : aryMaxVrsNumbers(8) = "036" : aryMaxVrsNumbers(9) = "015" : aryMaxVrsNumbers(10) = "044"
            strChapterNr = ChapterNr.Text
            If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr
            If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
            inVerseIDmin = strBookNr & strChapterNr & "000"
            ' Chapter 2 reads "070", giving "15002070".
            inVerseIDmax = strBookNr & strChapterNr & aryMaxVrsNumbers(strChapterNr)

            showHtmSelect()
        End If
    End Sub
    ''' <summary>
    ''' Book "16" with 13 chapters; chapter 7 gives "16007000" to "16007073".
    ''' </summary>
    Public Sub TSButton16_Click(sender As Object, e As EventArgs) Handles TSButton16.Click
        Dim aryMaxVrsNumbers() As String  'Used for Array
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf CDbl(ChapterNr.Text) < 1 Then
        Else
            lblBook.Text = TSButton16.Text
            strBookNr = "16" : totalChapNbr = 13
            If CDbl(ChapterNr.Text) > totalChapNbr Then  'User declaire chapter too high, move back to ch.1
                ChapterNr.Text = "1" : strChapterNr = 1 : End If
            ReDim Preserve aryMaxVrsNumbers(totalChapNbr)
            ' Entries 1 to 13 across three lines; index 0 stays empty.
            aryMaxVrsNumbers(1) = "011" : aryMaxVrsNumbers(2) = "020" : aryMaxVrsNumbers(3) = "032" : aryMaxVrsNumbers(4) = "023" : aryMaxVrsNumbers(5) = "019"
            aryMaxVrsNumbers(6) = "019" : aryMaxVrsNumbers(7) = "073" : aryMaxVrsNumbers(8) = "018" : aryMaxVrsNumbers(9) = "038" : aryMaxVrsNumbers(10) = "039"
            aryMaxVrsNumbers(11) = "036" : aryMaxVrsNumbers(12) = "047" : aryMaxVrsNumbers(13) = "031"
            strChapterNr = ChapterNr.Text
            If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr
            If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
            inVerseIDmin = strBookNr & strChapterNr & "000"
            ' Chapter 13 selects "031", giving "16013031".
            inVerseIDmax = strBookNr & strChapterNr & aryMaxVrsNumbers(strChapterNr)

            showHtmSelect()
        End If
    End Sub
    ''' <summary>
    ''' Book "17" with 10 chapters; chapter 3 gives "17003000" to "17003015".
    ''' </summary>
    Public Sub TSButton17_Click(sender As Object, e As EventArgs) Handles TSButton17.Click
        Dim aryMaxVrsNumbers() As String  'Used for Array
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf CDbl(ChapterNr.Text) < 1 Then
        Else
            lblBook.Text = TSButton17.Text
            strBookNr = "17" : totalChapNbr = 10
            If CDbl(ChapterNr.Text) > totalChapNbr Then  'User declaire chapter too high, move back to ch.1
                ChapterNr.Text = "1" : strChapterNr = 1 : End If
            ReDim Preserve aryMaxVrsNumbers(totalChapNbr)
            aryMaxVrsNumbers(1) = "022" : aryMaxVrsNumbers(2) = "023" : aryMaxVrsNumbers(3) = "015" : aryMaxVrsNumbers(4) = "017" : aryMaxVrsNumbers(5) = "014"
            ' Entry 10 is "003", so chapter 10 spans "17010000" to "17010003".
            aryMaxVrsNumbers(6) = "014" : aryMaxVrsNumbers(7) = "010" : aryMaxVrsNumbers(8) = "017" : aryMaxVrsNumbers(9) = "032" : aryMaxVrsNumbers(10) = "003"
            strChapterNr = ChapterNr.Text
            If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr
            If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
            inVerseIDmin = strBookNr & strChapterNr & "000"
            ' The padded index "010" converts to 10, the last filled entry.
            inVerseIDmax = strBookNr & strChapterNr & aryMaxVrsNumbers(strChapterNr)

            showHtmSelect()
        End If
    End Sub
    ''' <summary>
    ''' Book "18" with 42 chapters, the largest table in this region; chapter 42 gives "18042000" to
    ''' "18042017".
    ''' </summary>
    Public Sub TSButton18_Click(sender As Object, e As EventArgs) Handles TSButton18.Click
        Dim aryMaxVrsNumbers() As String  'Used for Array
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf CDbl(ChapterNr.Text) < 1 Then
        Else
            lblBook.Text = TSButton18.Text
            strBookNr = "18" : totalChapNbr = 42
            ' "43" or higher resets to chapter 1, giving "18001000" to "18001022".
            If CDbl(ChapterNr.Text) > totalChapNbr Then  'User declaire chapter too high, move back to ch.1
                ChapterNr.Text = "1" : strChapterNr = 1 : End If
            ReDim Preserve aryMaxVrsNumbers(totalChapNbr)
            ' Nine entries per line across five lines fill indexes 1 to 42.
            aryMaxVrsNumbers(1) = "022" : aryMaxVrsNumbers(2) = "013" : aryMaxVrsNumbers(3) = "026" : aryMaxVrsNumbers(4) = "021" : aryMaxVrsNumbers(5) = "027" : aryMaxVrsNumbers(6) = "030" : aryMaxVrsNumbers(7) = "021" : aryMaxVrsNumbers(8) = "022" : aryMaxVrsNumbers(9) = "035"
            aryMaxVrsNumbers(10) = "022" : aryMaxVrsNumbers(11) = "020" : aryMaxVrsNumbers(12) = "025" : aryMaxVrsNumbers(13) = "028" : aryMaxVrsNumbers(14) = "022" : aryMaxVrsNumbers(15) = "035" : aryMaxVrsNumbers(16) = "022" : aryMaxVrsNumbers(17) = "016" : aryMaxVrsNumbers(18) = "021"
            aryMaxVrsNumbers(19) = "029" : aryMaxVrsNumbers(20) = "029" : aryMaxVrsNumbers(21) = "034" : aryMaxVrsNumbers(22) = "030" : aryMaxVrsNumbers(23) = "017" : aryMaxVrsNumbers(24) = "025" : aryMaxVrsNumbers(25) = "006" : aryMaxVrsNumbers(26) = "014" : aryMaxVrsNumbers(27) = "023"
            aryMaxVrsNumbers(28) = "028" : aryMaxVrsNumbers(29) = "025" : aryMaxVrsNumbers(30) = "031" : aryMaxVrsNumbers(31) = "040" : aryMaxVrsNumbers(32) = "022" : aryMaxVrsNumbers(33) = "033" : aryMaxVrsNumbers(34) = "037" : aryMaxVrsNumbers(35) = "016" : aryMaxVrsNumbers(36) = "033"
            aryMaxVrsNumbers(37) = "024" : aryMaxVrsNumbers(38) = "041" : aryMaxVrsNumbers(39) = "030" : aryMaxVrsNumbers(40) = "024" : aryMaxVrsNumbers(41) = "034" : aryMaxVrsNumbers(42) = "017"
            strChapterNr = ChapterNr.Text
            If Len(strChapterNr) = 1 Then strChapterNr = "00" & strChapterNr
            If Len(strChapterNr) = 2 Then strChapterNr = "0" & strChapterNr
            inVerseIDmin = strBookNr & strChapterNr & "000"
            ' Chapter 25 reads "006", giving "18025006".
            inVerseIDmax = strBookNr & strChapterNr & aryMaxVrsNumbers(strChapterNr)

            ' As in every handler, showHtmSelect runs only on the accepted path, after all five
            ' fields are set.
            showHtmSelect()
        End If
    End Sub
#End Region


End Class
