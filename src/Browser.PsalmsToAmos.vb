Imports System.Data.OleDb
Imports System.Environment
Imports SpeechLib
Imports System.Deployment
Partial Public Class Browser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each TSButtonNN_Click handler sets DBTier.strBookNr to "NN" and holds that book's chapter
    ''' count and per-chapter last verse numbers.
    ''' </summary>
    Friend WithEvents TSButton19 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' WithEvents is what lets each TSButtonNN_Click handler below attach through its Handles
    ''' clause. If a field loses WithEvents or is renamed, the matching Handles clause no longer
    ''' compiles.
    ''' </summary>
    Friend WithEvents TSButton20 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton21 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton22 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton23 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton24 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton25 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton27 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton28 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton29 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton30 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Declaration order has no effect on wiring. TSButton26 is listed after TSButton30, yet its
    ''' handler binds through Handles TSButton26.Click in the same way as the others.
    ''' </summary>
    Friend WithEvents TSButton26 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Every accepted click overwrites the same DBTier fields: book code, chapter count, padded
    ''' chapter and both ID ends. So whichever handler last accepted its input decides what is
    ''' shown, and a rejected click leaves the previous handler's values in place. The sender and e
    ''' arguments are never read.
    ''' </summary>
    Public Sub TSButton19_Click(sender As System.Object, e As System.EventArgs) Handles TSButton19.Click
        ' Declared without bounds, so the array is Nothing until the ReDim below. Because it is
        ' local, the table is rebuilt on every accepted click and nothing of it carries over to
        ' the next click or to another handler.
        Dim strVerseArray() As String
        ' Order matters. Non-numeric text must be rejected before the "< 1" comparison, which
        ' would otherwise fail to convert it. Rejected input does nothing: the label, DBTier and
        ' the display keep the previous book.
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf ChapterNr.Text < 1 Then
        Else
            ' The label changes only once the input has passed both checks.
            lblBook.Text = TSButton19.Text
            ' Book number is already two digits, so unlike the chapter it needs no padding. The
            ' first two characters of every ID come from here.
            DBTier.strBookNr = "19"
            ' Chapter count sets both the out-of-range fallback and the array size.
            DBTier.totalChapNbr = 150
            ' This comparison converts the text to a number late-bound. It is safe to convert only
            ' because the IsNumeric test above has already rejected non-numeric text.
            If ChapterNr.Text > DBTier.totalChapNbr Then
                ' The textbox is read again further down, so resetting it here is what makes
                ' chapter 1 load. The user also sees the reset value.
                ChapterNr.Text = 1
                ' After this, both the textbox and DBTier hold 1. The later read of the textbox
                ' gives "1", which is padded to "001", so the range becomes "19001000" to
                ' "19001006".
                DBTier.strChapterNr = 1
            End If
            ' The array is unallocated at this point, so this creates indices 0 to totalChapNbr.
            ' Index 0 stays unused, which lets chapter N sit at index N. totalChapNbr must equal
            ' the highest index filled below, or a valid chapter would fall outside the array.
            ReDim Preserve strVerseArray(DBTier.totalChapNbr)
            ' Each entry is that chapter's last verse number as exactly three digits, because it
            ' forms the verse part of the upper ID. Writing "6" instead of "006" would shorten the
            ' ID to six characters.
            strVerseArray(1) = "006"
            strVerseArray(2) = "012"
            strVerseArray(3) = "008"
            strVerseArray(4) = "008"
            strVerseArray(5) = "012"
            strVerseArray(6) = "010"
            strVerseArray(7) = "017"
            strVerseArray(8) = "009"
            strVerseArray(9) = "020"
            strVerseArray(10) = "018"
            strVerseArray(11) = "007"
            strVerseArray(12) = "008"
            strVerseArray(13) = "006"
            strVerseArray(14) = "007"
            strVerseArray(15) = "005"
            strVerseArray(16) = "011"
            strVerseArray(17) = "015"
            strVerseArray(18) = "050"
            strVerseArray(19) = "014"
            strVerseArray(20) = "009"
            strVerseArray(21) = "013"
            strVerseArray(22) = "031"
            strVerseArray(23) = "006"
            strVerseArray(24) = "010"
            strVerseArray(25) = "022"
            strVerseArray(26) = "012"
            strVerseArray(27) = "014"
            strVerseArray(28) = "009"
            strVerseArray(29) = "011"
            strVerseArray(30) = "012"
            strVerseArray(31) = "024"
            strVerseArray(32) = "011"
            strVerseArray(33) = "022"
            strVerseArray(34) = "022"
            strVerseArray(35) = "028"
            strVerseArray(36) = "012"
            strVerseArray(37) = "040"
            strVerseArray(38) = "022"
            strVerseArray(39) = "013"
            strVerseArray(40) = "017"
            strVerseArray(41) = "013"
            strVerseArray(42) = "011"
            strVerseArray(43) = "005"
            strVerseArray(44) = "026"
            strVerseArray(45) = "017"
            strVerseArray(46) = "011"
            strVerseArray(47) = "009"
            strVerseArray(48) = "014"
            strVerseArray(49) = "020"
            strVerseArray(50) = "023"
            strVerseArray(51) = "019"
            strVerseArray(52) = "009"
            strVerseArray(53) = "006"
            strVerseArray(54) = "007"
            strVerseArray(55) = "023"
            strVerseArray(56) = "013"
            strVerseArray(57) = "011"
            strVerseArray(58) = "011"
            strVerseArray(59) = "017"
            strVerseArray(60) = "012"
            strVerseArray(61) = "008"
            strVerseArray(62) = "012"
            strVerseArray(63) = "011"
            strVerseArray(64) = "010"
            strVerseArray(65) = "013"
            strVerseArray(66) = "020"
            strVerseArray(67) = "007"
            strVerseArray(68) = "035"
            strVerseArray(69) = "036"
            strVerseArray(70) = "005"
            strVerseArray(71) = "024"
            strVerseArray(72) = "020"
            strVerseArray(73) = "028"
            strVerseArray(74) = "023"
            strVerseArray(75) = "010"
            strVerseArray(76) = "012"
            strVerseArray(77) = "020"
            strVerseArray(78) = "072"
            strVerseArray(79) = "013"
            strVerseArray(80) = "019"
            strVerseArray(81) = "016"
            strVerseArray(82) = "008"
            strVerseArray(83) = "018"
            strVerseArray(84) = "012"
            strVerseArray(85) = "013"
            strVerseArray(86) = "017"
            strVerseArray(87) = "007"
            strVerseArray(88) = "018"
            strVerseArray(89) = "052"
            strVerseArray(90) = "017"
            strVerseArray(91) = "016"
            strVerseArray(92) = "015"
            strVerseArray(93) = "005"
            strVerseArray(94) = "023"
            strVerseArray(95) = "011"
            strVerseArray(96) = "013"
            strVerseArray(97) = "012"
            strVerseArray(98) = "009"
            strVerseArray(99) = "009"
            strVerseArray(100) = "005"
            strVerseArray(101) = "008"
            strVerseArray(102) = "028"
            strVerseArray(103) = "022"
            strVerseArray(104) = "035"
            strVerseArray(105) = "045"
            strVerseArray(106) = "048"
            strVerseArray(107) = "043"
            strVerseArray(108) = "013"
            strVerseArray(109) = "031"
            strVerseArray(110) = "007"
            strVerseArray(111) = "010"
            strVerseArray(112) = "010"
            strVerseArray(113) = "009"
            strVerseArray(114) = "008"
            strVerseArray(115) = "018"
            strVerseArray(116) = "019"
            strVerseArray(117) = "002"
            strVerseArray(118) = "029"
            ' All three verse digits are in use here. The three-digit field caps a chapter at 999
            ' verses.
            strVerseArray(119) = "176"
            strVerseArray(120) = "007"
            strVerseArray(121) = "008"
            strVerseArray(122) = "009"
            strVerseArray(123) = "004"
            strVerseArray(124) = "008"
            strVerseArray(125) = "005"
            strVerseArray(126) = "006"
            strVerseArray(127) = "005"
            strVerseArray(128) = "006"
            strVerseArray(129) = "008"
            strVerseArray(130) = "008"
            strVerseArray(131) = "003"
            strVerseArray(132) = "018"
            strVerseArray(133) = "003"
            strVerseArray(134) = "003"
            strVerseArray(135) = "021"
            strVerseArray(136) = "026"
            strVerseArray(137) = "009"
            strVerseArray(138) = "008"
            strVerseArray(139) = "024"
            strVerseArray(140) = "013"
            strVerseArray(141) = "010"
            strVerseArray(142) = "007"
            strVerseArray(143) = "012"
            strVerseArray(144) = "015"
            strVerseArray(145) = "021"
            strVerseArray(146) = "010"
            strVerseArray(147) = "020"
            strVerseArray(148) = "014"
            strVerseArray(149) = "009"
            ' Example: chapter 150 is already three characters and skips both padding branches,
            ' giving "19150000" to "19150006".
            strVerseArray(150) = "006"

            ' The text is stored as typed, not as a converted number, so the padding below works
            ' on the user's own characters. Typing "07" has length 2 and becomes "007", the same
            ' result as typing 7.
            DBTier.strChapterNr = ChapterNr.Text
            ' Padding to three digits keeps every ID the same width, so IDs of different chapters
            ' compare in order. Example: "7" becomes "007" and "42" becomes "042". Three-digit
            ' input is left as typed.
            If Len(DBTier.strChapterNr) = 1 Then
                DBTier.strChapterNr = "00" & DBTier.strChapterNr
            ElseIf Len(DBTier.strChapterNr) = 2 Then
                DBTier.strChapterNr = "0" & DBTier.strChapterNr
            End If

            ' A verse ID is two book digits, three chapter digits and three verse digits, eight
            ' characters in all. Verse "000" sorts below every real verse, so "19023000" is the
            ' low end of chapter 23.
            DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
            ' Chapter number is the padded string here; VB converts "023" back to the integer 23
            ' for the index, so the padding never shifts which chapter is read. Example: chapter
            ' 23 gives "19" & "023" & "006" = "19023006", the last verse ID of that chapter.
            DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & strVerseArray(DBTier.strChapterNr)

            ' Runs last, after book, chapter and both range ends are set for this selection.
            showHtmSelect()

        End If
    End Sub
    ''' <summary>
    ''' Uses the same steps for book "20" with 31 chapters. Any whole number from 1 to 31 selects
    ''' that chapter, while 32 or more falls back to chapter 1 before the table is built.
    ''' </summary>
    Public Sub TSButton20_Click(sender As System.Object, e As System.EventArgs) Handles TSButton20.Click
        ' Rebuilt from Nothing on each accepted click, like every handler's local table. No
        ' handler reads another handler's table.
        Dim strVerseArray() As String
        ' Empty text also fails IsNumeric. Clearing the box and clicking therefore leaves lblBook,
        ' DBTier and the display on whatever was selected before.
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf ChapterNr.Text < 1 Then
        Else
            ' The flow matches TSButton19_Click. Example: chapter 5 gives "20005000" to
            ' "20005023".
            lblBook.Text = TSButton20.Text
            ' Two-digit book code forming the ID prefix.
            DBTier.strBookNr = "20"
            ' 31 is both the highest chapter accepted and the last index written below, so the two
            ' must change together.
            DBTier.totalChapNbr = 31
            ' Example: "32" converts to 32, which exceeds 31 and takes the reset; "31" does not.
            If ChapterNr.Text > DBTier.totalChapNbr Then
                ChapterNr.Text = 1
                DBTier.strChapterNr = 1
            End If
            ' Allocates indices 0 to 31, 32 slots in all, for 31 chapters.
            ReDim Preserve strVerseArray(DBTier.totalChapNbr)
            strVerseArray(1) = "033"
            strVerseArray(2) = "022"
            strVerseArray(3) = "035"
            strVerseArray(4) = "027"
            strVerseArray(5) = "023"
            strVerseArray(6) = "035"
            strVerseArray(7) = "027"
            strVerseArray(8) = "036"
            strVerseArray(9) = "018"
            strVerseArray(10) = "032"
            strVerseArray(11) = "031"
            strVerseArray(12) = "028"
            strVerseArray(13) = "025"
            strVerseArray(14) = "035"
            strVerseArray(15) = "033"
            strVerseArray(16) = "033"
            strVerseArray(17) = "028"
            strVerseArray(18) = "024"
            strVerseArray(19) = "029"
            strVerseArray(20) = "030"
            strVerseArray(21) = "031"
            strVerseArray(22) = "029"
            strVerseArray(23) = "035"
            strVerseArray(24) = "034"
            strVerseArray(25) = "028"
            strVerseArray(26) = "028"
            strVerseArray(27) = "027"
            strVerseArray(28) = "028"
            strVerseArray(29) = "027"
            strVerseArray(30) = "033"
            strVerseArray(31) = "031"

            ' Read back from the textbox, so an out-of-range reset above applies here.
            DBTier.strChapterNr = ChapterNr.Text
            ' Example: "5" becomes "005". "31" fails this test, takes the two-character branch
            ' below and becomes "031".
            If Len(DBTier.strChapterNr) = 1 Then
                DBTier.strChapterNr = "00" & DBTier.strChapterNr
            ElseIf Len(DBTier.strChapterNr) = 2 Then
                DBTier.strChapterNr = "0" & DBTier.strChapterNr
            End If

            ' Example: chapter 31 gives "20031000". The ID is built entirely by string
            ' concatenation, which is why the leading zeros survive.
            DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
            ' Example: chapter 31 gives "20031" & "031" = "20031031".
            DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & strVerseArray(DBTier.strChapterNr)

            ' Reached only on the accepted path, once lblBook and all DBTier values describe book
            ' "20".
            showHtmSelect()

        End If
    End Sub
    ''' <summary>
    ''' Book "21" with 12 chapters. Validation and ID building match the other handlers, so only the
    ''' book code, the chapter count and the table differ.
    ''' </summary>
    Public Sub TSButton21_Click(sender As System.Object, e As System.EventArgs) Handles TSButton21.Click
        Dim strVerseArray() As String
        ' "0" and negative values are numeric but fail the next test, so they too leave the
        ' earlier selection in place.
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf ChapterNr.Text < 1 Then
        Else
            ' The flow matches TSButton19_Click. Example: chapter 12, the last one, gives
            ' "21012000" to "21012014".
            lblBook.Text = TSButton21.Text
            DBTier.strBookNr = "21"
            ' Accepts chapters 1 to 12 and also sizes the table to indices 0 to 12.
            DBTier.totalChapNbr = 12
            If ChapterNr.Text > DBTier.totalChapNbr Then
                ' Example: 13 exceeds 12, so the text becomes 1 and the range is "21001000" to
                ' "21001018".
                ChapterNr.Text = 1
                ' The textbox reset just above is what the later read picks up, and that read
                ' replaces this value.
                DBTier.strChapterNr = 1
            End If
            ' Indices 0 to 12, with index 0 unused.
            ReDim Preserve strVerseArray(DBTier.totalChapNbr)
            strVerseArray(1) = "018"
            strVerseArray(2) = "026"
            strVerseArray(3) = "022"
            strVerseArray(4) = "016"
            strVerseArray(5) = "020"
            strVerseArray(6) = "012"
            strVerseArray(7) = "029"
            strVerseArray(8) = "017"
            strVerseArray(9) = "018"
            strVerseArray(10) = "020"
            strVerseArray(11) = "010"
            strVerseArray(12) = "014"

            ' After a reset this reads "1", which the padding below turns into "001".
            DBTier.strChapterNr = ChapterNr.Text
            If Len(DBTier.strChapterNr) = 1 Then
                DBTier.strChapterNr = "00" & DBTier.strChapterNr
            ElseIf Len(DBTier.strChapterNr) = 2 Then
                DBTier.strChapterNr = "0" & DBTier.strChapterNr
            End If

            ' Example: chapter 1 gives "21001000".
            DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
            DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & strVerseArray(DBTier.strChapterNr)

            ' Runs once per accepted click; a rejected click never reaches it.
            showHtmSelect()

        End If
    End Sub
    ''' <summary>
    ''' Book "22" with 8 chapters. Accepted input is 1 to 8, and a chapter above 8 shows chapter 1
    ''' rather than being rejected.
    ''' </summary>
    Public Sub TSButton22_Click(sender As System.Object, e As System.EventArgs) Handles TSButton22.Click
        Dim strVerseArray() As String
        ' Checks run in the same order as in TSButton19_Click. IsNumeric comes first, so the
        ' late-bound comparison never sees text such as "abc".
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf ChapterNr.Text < 1 Then
        Else
            ' The flow matches TSButton19_Click, with 8 chapters.
            lblBook.Text = TSButton22.Text
            DBTier.strBookNr = "22"
            ' 8 bounds both the range test and the table size.
            DBTier.totalChapNbr = 8
            If ChapterNr.Text > DBTier.totalChapNbr Then
                ' Example: chapter 9 resets to 1, giving "22001000" to "22001017".
                ChapterNr.Text = 1
                DBTier.strChapterNr = 1
            End If

            ' Allocates indices 0 to 8, so chapter N is read from index N.
            ReDim Preserve strVerseArray(DBTier.totalChapNbr)
            strVerseArray(1) = "017"
            strVerseArray(2) = "017"
            strVerseArray(3) = "011"
            strVerseArray(4) = "016"
            strVerseArray(5) = "016"
            strVerseArray(6) = "013"
            strVerseArray(7) = "013"
            strVerseArray(8) = "014"

            ' For an 8-chapter book, only one-character text reaches the padding unless it starts
            ' with a zero. Text such as "08" takes the two-character branch and still becomes
            ' "008".
            DBTier.strChapterNr = ChapterNr.Text
            If Len(DBTier.strChapterNr) = 1 Then
                DBTier.strChapterNr = "00" & DBTier.strChapterNr
            ElseIf Len(DBTier.strChapterNr) = 2 Then
                DBTier.strChapterNr = "0" & DBTier.strChapterNr
            End If

            ' Example: chapter 8 gives "22008000", and the table gives the matching upper ID
            ' "22008014".
            DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
            ' Index is the padded chapter converted to an integer, from 1 to 8 here.
            DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & strVerseArray(DBTier.strChapterNr)

            ' Called with the book "22" values that were just stored in DBTier.
            showHtmSelect()

        End If
    End Sub
    ''' <summary>
    ''' Book "23" with 66 chapters. Both one- and two-digit chapters occur, so both padding branches
    ''' are in use.
    ''' </summary>
    Public Sub TSButton23_Click(sender As System.Object, e As System.EventArgs) Handles TSButton23.Click
        Dim strVerseArray() As String
        ' Non-numeric text is rejected here, before anything on the form or in DBTier changes.
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf ChapterNr.Text < 1 Then
        Else
            ' The flow matches TSButton19_Click. Example: chapter 40 gives "23040000" to
            ' "23040031".
            lblBook.Text = TSButton23.Text
            DBTier.strBookNr = "23"
            ' 66 both bounds the input and sizes the table.
            DBTier.totalChapNbr = 66
            ' Example: "67" exceeds 66 and resets to chapter 1, giving "23001000" to "23001031".
            If ChapterNr.Text > DBTier.totalChapNbr Then
                ChapterNr.Text = 1
                DBTier.strChapterNr = 1
            End If
            ' Indices 0 to 66; index 0 is unused.
            ReDim Preserve strVerseArray(DBTier.totalChapNbr)
            strVerseArray(1) = "031"
            strVerseArray(2) = "022"
            strVerseArray(3) = "026"
            strVerseArray(4) = "006"
            strVerseArray(5) = "030"
            strVerseArray(6) = "013"
            strVerseArray(7) = "025"
            strVerseArray(8) = "022"
            strVerseArray(9) = "021"
            strVerseArray(10) = "034"
            strVerseArray(11) = "016"
            strVerseArray(12) = "006"
            strVerseArray(13) = "022"
            strVerseArray(14) = "032"
            strVerseArray(15) = "009"
            strVerseArray(16) = "014"
            strVerseArray(17) = "014"
            strVerseArray(18) = "007"
            strVerseArray(19) = "025"
            strVerseArray(20) = "006"
            strVerseArray(21) = "017"
            strVerseArray(22) = "025"
            strVerseArray(23) = "018"
            strVerseArray(24) = "023"
            strVerseArray(25) = "012"
            strVerseArray(26) = "021"
            strVerseArray(27) = "013"
            strVerseArray(28) = "029"
            strVerseArray(29) = "024"
            strVerseArray(30) = "033"
            strVerseArray(31) = "009"
            strVerseArray(32) = "020"
            strVerseArray(33) = "024"
            strVerseArray(34) = "017"
            strVerseArray(35) = "010"
            strVerseArray(36) = "022"
            strVerseArray(37) = "038"
            strVerseArray(38) = "022"
            strVerseArray(39) = "008"
            strVerseArray(40) = "031"
            strVerseArray(41) = "029"
            strVerseArray(42) = "025"
            strVerseArray(43) = "028"
            strVerseArray(44) = "028"
            strVerseArray(45) = "025"
            strVerseArray(46) = "013"
            strVerseArray(47) = "015"
            strVerseArray(48) = "022"
            strVerseArray(49) = "026"
            strVerseArray(50) = "011"
            strVerseArray(51) = "023"
            strVerseArray(52) = "015"
            strVerseArray(53) = "012"
            strVerseArray(54) = "017"
            strVerseArray(55) = "013"
            strVerseArray(56) = "012"
            strVerseArray(57) = "021"
            strVerseArray(58) = "014"
            strVerseArray(59) = "021"
            strVerseArray(60) = "022"
            strVerseArray(61) = "011"
            strVerseArray(62) = "012"
            strVerseArray(63) = "019"
            strVerseArray(64) = "012"
            strVerseArray(65) = "025"
            strVerseArray(66) = "024"

            ' Example: "9" becomes "009" and "66" becomes "066".
            DBTier.strChapterNr = ChapterNr.Text
            If Len(DBTier.strChapterNr) = 1 Then
                DBTier.strChapterNr = "00" & DBTier.strChapterNr
            ElseIf Len(DBTier.strChapterNr) = 2 Then
                DBTier.strChapterNr = "0" & DBTier.strChapterNr
            End If

            ' Example: chapter 9 gives "23009000". Index 9 holds "021", so the upper ID is
            ' "23009021".
            DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
            ' Example: chapter 66 gives "23066024".
            DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & strVerseArray(DBTier.strChapterNr)

            ' Reads nothing from the table; it uses only the values already stored.
            showHtmSelect()

        End If
    End Sub
    ''' <summary>
    ''' Book "24" with 52 chapters, following the same validate, reset, table and pad sequence.
    ''' </summary>
    Public Sub TSButton24_Click(sender As System.Object, e As System.EventArgs) Handles TSButton24.Click
        Dim strVerseArray() As String
        ' An empty or non-numeric box ends the handler without changing the label.
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf ChapterNr.Text < 1 Then
        Else
            ' The flow matches TSButton19_Click. Example: chapter 51 gives "24051000" to
            ' "24051064".
            lblBook.Text = TSButton24.Text
            DBTier.strBookNr = "24"
            ' 52 is the cap: "52" is accepted and "53" resets.
            DBTier.totalChapNbr = 52
            ' Example: "53" resets to chapter 1, giving "24001000" to "24001019".
            If ChapterNr.Text > DBTier.totalChapNbr Then
                ChapterNr.Text = 1
                DBTier.strChapterNr = 1
            End If
            ' Indices 0 to 52; the count must stay equal to the last index filled.
            ReDim Preserve strVerseArray(DBTier.totalChapNbr)
            strVerseArray(1) = "019"
            strVerseArray(2) = "037"
            strVerseArray(3) = "025"
            strVerseArray(4) = "031"
            strVerseArray(5) = "031"
            strVerseArray(6) = "030"
            strVerseArray(7) = "034"
            strVerseArray(8) = "022"
            strVerseArray(9) = "026"
            strVerseArray(10) = "025"
            strVerseArray(11) = "023"
            strVerseArray(12) = "017"
            strVerseArray(13) = "027"
            strVerseArray(14) = "022"
            strVerseArray(15) = "021"
            strVerseArray(16) = "021"
            strVerseArray(17) = "027"
            strVerseArray(18) = "023"
            strVerseArray(19) = "015"
            strVerseArray(20) = "018"
            strVerseArray(21) = "014"
            strVerseArray(22) = "030"
            strVerseArray(23) = "040"
            strVerseArray(24) = "010"
            strVerseArray(25) = "038"
            strVerseArray(26) = "024"
            strVerseArray(27) = "022"
            strVerseArray(28) = "017"
            strVerseArray(29) = "032"
            strVerseArray(30) = "024"
            strVerseArray(31) = "040"
            strVerseArray(32) = "044"
            strVerseArray(33) = "026"
            strVerseArray(34) = "022"
            strVerseArray(35) = "019"
            strVerseArray(36) = "032"
            strVerseArray(37) = "021"
            strVerseArray(38) = "028"
            strVerseArray(39) = "018"
            strVerseArray(40) = "016"
            strVerseArray(41) = "018"
            strVerseArray(42) = "022"
            strVerseArray(43) = "013"
            strVerseArray(44) = "030"
            strVerseArray(45) = "005"
            strVerseArray(46) = "028"
            strVerseArray(47) = "007"
            strVerseArray(48) = "047"
            strVerseArray(49) = "039"
            strVerseArray(50) = "046"
            strVerseArray(51) = "064"
            strVerseArray(52) = "034"

            ' Example: "10" has two characters and becomes "010".
            DBTier.strChapterNr = ChapterNr.Text
            If Len(DBTier.strChapterNr) = 1 Then
                DBTier.strChapterNr = "00" & DBTier.strChapterNr
            ElseIf Len(DBTier.strChapterNr) = 2 Then
                DBTier.strChapterNr = "0" & DBTier.strChapterNr
            End If

            ' Example: chapter 10 gives "24010000", and index 10 gives the upper end "24010025".
            DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
            DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & strVerseArray(DBTier.strChapterNr)

            ' Runs last, after both range ends are set.
            showHtmSelect()

        End If
    End Sub
    ''' <summary>
    ''' Book "25" with 5 chapters, the second smallest table here after book "29".
    ''' </summary>
    Public Sub TSButton25_Click(sender As System.Object, e As System.EventArgs) Handles TSButton25.Click
        Dim strVerseArray() As String
        ' The same two-step rejection as the other handlers.
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf ChapterNr.Text < 1 Then
        Else
            ' The flow matches TSButton19_Click, with 5 chapters.
            lblBook.Text = TSButton25.Text
            DBTier.strBookNr = "25"
            ' 5 caps both the accepted chapter and the table size.
            DBTier.totalChapNbr = 5
            If ChapterNr.Text > DBTier.totalChapNbr Then
                ' Example: chapter 6 resets to 1, giving "25001000" to "25001022".
                ChapterNr.Text = 1
                DBTier.strChapterNr = 1
            End If

            ' Allocates indices 0 to 5.
            ReDim Preserve strVerseArray(DBTier.totalChapNbr)
            strVerseArray(1) = "022"
            strVerseArray(2) = "022"
            ' Example: chapter 3 gives an upper ID of "25003066".
            strVerseArray(3) = "066"
            strVerseArray(4) = "022"
            strVerseArray(5) = "022"

            ' For this book only one-character chapters pass the range test, unless the text
            ' starts with a zero, such as "05", which takes the two-character branch.
            DBTier.strChapterNr = ChapterNr.Text
            If Len(DBTier.strChapterNr) = 1 Then
                DBTier.strChapterNr = "00" & DBTier.strChapterNr
            ElseIf Len(DBTier.strChapterNr) = 2 Then
                DBTier.strChapterNr = "0" & DBTier.strChapterNr
            End If

            ' Example: chapter 2 gives "25002000" to "25002022".
            DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
            DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & strVerseArray(DBTier.strChapterNr)

            ' Shows the book "25" selection just stored.
            showHtmSelect()

        End If
    End Sub
    ''' <summary>
    ''' Book "26" with 48 chapters.
    ''' </summary>
    Public Sub TSButton26_Click(sender As System.Object, e As System.EventArgs) Handles TSButton26.Click
        Dim strVerseArray() As String
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf ChapterNr.Text < 1 Then
        Else
            ' The flow matches TSButton19_Click. Example: chapter 16 gives "26016000" to
            ' "26016062".
            lblBook.Text = TSButton26.Text
            DBTier.strBookNr = "26"
            ' 48 bounds the input and the table.
            DBTier.totalChapNbr = 48
            ' Example: "49" resets to chapter 1, giving "26001000" to "26001028".
            If ChapterNr.Text > DBTier.totalChapNbr Then
                ChapterNr.Text = 1
                DBTier.strChapterNr = 1
            End If
            ' Indices 0 to 48; index 0 is unused.
            ReDim Preserve strVerseArray(DBTier.totalChapNbr)
            strVerseArray(1) = "028"
            strVerseArray(2) = "010"
            strVerseArray(3) = "027"
            strVerseArray(4) = "017"
            strVerseArray(5) = "017"
            strVerseArray(6) = "014"
            strVerseArray(7) = "027"
            strVerseArray(8) = "018"
            strVerseArray(9) = "011"
            strVerseArray(10) = "022"
            strVerseArray(11) = "025"
            strVerseArray(12) = "028"
            strVerseArray(13) = "023"
            strVerseArray(14) = "023"
            strVerseArray(15) = "008"
            ' Example: chapter 16 reads this entry, so its upper ID is "26016063".
            strVerseArray(16) = "063"
            strVerseArray(17) = "024"
            strVerseArray(18) = "032"
            strVerseArray(19) = "014"
            strVerseArray(20) = "049"
            strVerseArray(21) = "032"
            strVerseArray(22) = "031"
            strVerseArray(23) = "049"
            strVerseArray(24) = "027"
            strVerseArray(25) = "017"
            strVerseArray(26) = "021"
            strVerseArray(27) = "036"
            strVerseArray(28) = "026"
            strVerseArray(29) = "021"
            strVerseArray(30) = "026"
            strVerseArray(31) = "018"
            strVerseArray(32) = "032"
            strVerseArray(33) = "033"
            strVerseArray(34) = "031"
            strVerseArray(35) = "015"
            strVerseArray(36) = "038"
            strVerseArray(37) = "028"
            strVerseArray(38) = "023"
            strVerseArray(39) = "029"
            strVerseArray(40) = "049"
            strVerseArray(41) = "026"
            strVerseArray(42) = "020"
            strVerseArray(43) = "027"
            strVerseArray(44) = "031"
            strVerseArray(45) = "025"
            strVerseArray(46) = "024"
            strVerseArray(47) = "023"
            strVerseArray(48) = "035"

            ' Example: "16" becomes "016".
            DBTier.strChapterNr = ChapterNr.Text
            If Len(DBTier.strChapterNr) = 1 Then
                DBTier.strChapterNr = "00" & DBTier.strChapterNr
            ElseIf Len(DBTier.strChapterNr) = 2 Then
                DBTier.strChapterNr = "0" & DBTier.strChapterNr
            End If

            ' Example: chapter 48 gives "26048000". Index 48 holds "035", so the upper end is
            ' "26048035".
            DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
            DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & strVerseArray(DBTier.strChapterNr)

            ' Last step, as in every handler.
            showHtmSelect()

        End If
    End Sub
    ''' <summary>
    ''' Book "27" with 12 chapters, built the same way as the other handlers.
    ''' </summary>
    Public Sub TSButton27_Click(sender As System.Object, e As System.EventArgs) Handles TSButton27.Click
        Dim strVerseArray() As String
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf ChapterNr.Text < 1 Then
        Else
            ' The flow matches TSButton19_Click. Example: chapter 2 gives "27002000" to
            ' "27002049".
            lblBook.Text = TSButton27.Text
            DBTier.strBookNr = "27"
            ' 12 bounds the input and sizes the table to indices 0 to 12.
            DBTier.totalChapNbr = 12
            ' Example: "13" resets to chapter 1, giving "27001000" to "27001021".
            If ChapterNr.Text > DBTier.totalChapNbr Then
                ChapterNr.Text = 1
                DBTier.strChapterNr = 1
            End If
            ' Indices 0 to 12, the same size as book 21 but with its own verse counts.
            ReDim Preserve strVerseArray(DBTier.totalChapNbr)
            strVerseArray(1) = "021"
            strVerseArray(2) = "049"
            strVerseArray(3) = "030"
            strVerseArray(4) = "037"
            strVerseArray(5) = "031"
            strVerseArray(6) = "028"
            strVerseArray(7) = "028"
            strVerseArray(8) = "027"
            strVerseArray(9) = "027"
            strVerseArray(10) = "021"
            strVerseArray(11) = "045"
            strVerseArray(12) = "013"

            ' Example: "2" becomes "002".
            DBTier.strChapterNr = ChapterNr.Text
            If Len(DBTier.strChapterNr) = 1 Then
                DBTier.strChapterNr = "00" & DBTier.strChapterNr
            ElseIf Len(DBTier.strChapterNr) = 2 Then
                DBTier.strChapterNr = "0" & DBTier.strChapterNr
            End If

            ' Example: chapter 12 gives "27012000" to "27012013".
            DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
            DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & strVerseArray(DBTier.strChapterNr)

            ' Runs only once book, chapter and range are all set.
            showHtmSelect()

        End If
    End Sub
    ''' <summary>
    ''' Book "28" with 14 chapters.
    ''' </summary>
    Public Sub TSButton28_Click(sender As System.Object, e As System.EventArgs) Handles TSButton28.Click
        Dim strVerseArray() As String
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf ChapterNr.Text < 1 Then
        Else
            ' The flow matches TSButton19_Click. Example: chapter 14 gives "28014000" to
            ' "28014009".
            lblBook.Text = TSButton28.Text
            DBTier.strBookNr = "28"
            ' 14 bounds the input and sizes the table to indices 0 to 14.
            DBTier.totalChapNbr = 14
            ' Example: "15" resets to chapter 1, giving "28001000" to "28001011".
            If ChapterNr.Text > DBTier.totalChapNbr Then
                ChapterNr.Text = 1
                DBTier.strChapterNr = 1
            End If
            ReDim Preserve strVerseArray(DBTier.totalChapNbr)
            strVerseArray(1) = "011"
            strVerseArray(2) = "023"
            strVerseArray(3) = "005"
            strVerseArray(4) = "019"
            strVerseArray(5) = "015"
            strVerseArray(6) = "011"
            strVerseArray(7) = "016"
            strVerseArray(8) = "014"
            strVerseArray(9) = "017"
            strVerseArray(10) = "015"
            strVerseArray(11) = "012"
            strVerseArray(12) = "014"
            strVerseArray(13) = "016"
            strVerseArray(14) = "009"

            ' Example: "14" becomes "014".
            DBTier.strChapterNr = ChapterNr.Text
            If Len(DBTier.strChapterNr) = 1 Then
                DBTier.strChapterNr = "00" & DBTier.strChapterNr
            ElseIf Len(DBTier.strChapterNr) = 2 Then
                DBTier.strChapterNr = "0" & DBTier.strChapterNr
            End If

            ' Example: chapter 3 gives "28003000" to "28003005".
            DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
            DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & strVerseArray(DBTier.strChapterNr)

            ' Shows the book "28" selection.
            showHtmSelect()

        End If
    End Sub
    ''' <summary>
    ''' Book "29" with 3 chapters, the smallest table in this file.
    ''' </summary>
    Public Sub TSButton29_Click(sender As System.Object, e As System.EventArgs) Handles TSButton29.Click
        Dim strVerseArray() As String
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf ChapterNr.Text < 1 Then
        Else
            ' The flow matches TSButton19_Click, with 3 chapters.
            lblBook.Text = TSButton29.Text
            DBTier.strBookNr = "29"
            ' 3 bounds the input and the table size.
            DBTier.totalChapNbr = 3
            If ChapterNr.Text > DBTier.totalChapNbr Then
                ' Example: chapter 4 resets to 1, giving "29001000" to "29001020".
                ChapterNr.Text = 1
                DBTier.strChapterNr = 1
            End If
            ' Allocates indices 0 to 3.
            ReDim Preserve strVerseArray(DBTier.totalChapNbr)

            strVerseArray(1) = "020"
            strVerseArray(2) = "032"
            strVerseArray(3) = "021"

            ' Example: "2" becomes "002".
            DBTier.strChapterNr = ChapterNr.Text
            If Len(DBTier.strChapterNr) = 1 Then
                DBTier.strChapterNr = "00" & DBTier.strChapterNr
            ElseIf Len(DBTier.strChapterNr) = 2 Then
                DBTier.strChapterNr = "0" & DBTier.strChapterNr
            End If

            ' Example: chapter 2 gives "29002000" to "29002032".
            DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
            DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & strVerseArray(DBTier.strChapterNr)

            ' Last step, after all DBTier values are set.
            showHtmSelect()

        End If
    End Sub
    ''' <summary>
    ''' Book "30" with 9 chapters. Every accepted chapter has one digit unless the text starts with
    ''' a zero.
    ''' </summary>
    Public Sub TSButton30_Click(sender As System.Object, e As System.EventArgs) Handles TSButton30.Click
        Dim strVerseArray() As String
        If Not IsNumeric(ChapterNr.Text) Then
        ElseIf ChapterNr.Text < 1 Then
        Else
            ' The flow matches TSButton19_Click, with 9 chapters.
            lblBook.Text = TSButton30.Text
            DBTier.strBookNr = "30"
            ' 9 bounds the input and sizes the table to indices 0 to 9.
            DBTier.totalChapNbr = 9
            If ChapterNr.Text > DBTier.totalChapNbr Then
                ' Example: chapter 10 exceeds 9 and resets to 1, giving "30001000" to "30001015".
                ChapterNr.Text = 1
                DBTier.strChapterNr = 1
            End If
            ' Allocates indices 0 to 9, with index 0 unused.
            ReDim Preserve strVerseArray(DBTier.totalChapNbr)

            strVerseArray(1) = "015"
            strVerseArray(2) = "016"
            strVerseArray(3) = "015"
            strVerseArray(4) = "013"
            strVerseArray(5) = "027"
            strVerseArray(6) = "014"
            strVerseArray(7) = "017"
            strVerseArray(8) = "014"
            strVerseArray(9) = "015"


            DBTier.strChapterNr = ChapterNr.Text
            If Len(DBTier.strChapterNr) = 1 Then
                ' Example: chapter 9 becomes "009", giving "30009000" to "30009015".
                DBTier.strChapterNr = "00" & DBTier.strChapterNr
            ElseIf Len(DBTier.strChapterNr) = 2 Then
                DBTier.strChapterNr = "0" & DBTier.strChapterNr
            End If

            ' Example: chapter 5 gives "30005000". Index 5 holds "027", so the upper end is
            ' "30005027".
            DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
            DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & strVerseArray(DBTier.strChapterNr)

            ' Last step, as in every handler in this file.
            showHtmSelect()

        End If
    End Sub
End Class
