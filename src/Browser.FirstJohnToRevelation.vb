' Handles the toolbar buttons for books 62 through 66. Each click reads the chapter typed in
' ChapterNr and resets it to 1 when it is beyond the book's chapter count. It then turns book and
' chapter into the lowest and highest verse IDs on DBTier and calls showHtmSelect to show that
' range. The handlers share state only through the DBTier fields, which must all be set before
' showHtmSelect runs. A private helper removes the temporary file whose path is kept in filename.
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic
Imports System.IO
Imports System.Net.Mail
Imports System.Xml.Serialization
Imports System.Windows.Forms.HtmlDocument

Partial Public Class Browser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Path of a temporary file; an empty string means there is nothing for DeleteTempFile to
    ''' remove.
    ''' </summary>
    Private filename As String

    ''' <summary>
    ''' These buttons are declared WithEvents so the Handles clauses on the click handlers below can
    ''' bind to them.
    ''' </summary>
    Friend WithEvents TSButton64 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton65 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton66 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton62 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton63 As System.Windows.Forms.ToolStripButton

#Region "Click Button"

    ''' <summary>
    ''' Selects book 62 (5 chapters) at the chapter in ChapterNr; non-numeric text falls into the
    ''' empty branch and nothing changes.
    ''' </summary>
    Public Sub TSButton62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButton62.Click
        Dim BookChap() As String

        'If book is selected
        If IsNumeric(ChapterNr.Text) = False Then
        Else
            ' Zero or negative chapters leave every field and the label untouched.
            If CDbl(ChapterNr.Text) < 1 Then
                Exit Sub
            End If
            lblBook.Text = TSButton62.Text

            DBTier.strBookNr = "62"
            DBTier.totalChapNbr = 5

            ' The textbox itself is reset, so the chapter read a few lines below is "1" rather
            ' than the out-of-range value.
            If CDbl(ChapterNr.Text) > DBTier.totalChapNbr Then
                ChapterNr.Text = "1"
                DBTier.strChapterNr = 1
            End If

            ' BookChap starts as Nothing, so this creates indices 0 to totalChapNbr; slot 0 stays
            ' unused so a chapter number indexes its own entry, which holds that chapter's last
            ' verse as three digits.
            ReDim Preserve BookChap(DBTier.totalChapNbr)
            BookChap(1) = "010"
            BookChap(2) = "029"
            BookChap(3) = "024"
            BookChap(4) = "021"
            BookChap(5) = "021"

            'Get Current chapt nr
            DBTier.strChapterNr = ChapterNr.Text

            'Add 0 to one digit chapter numbers
            If Len(DBTier.strChapterNr) = 1 Then
                ' Padding makes every ID a fixed 8 characters (2 book + 3 chapter + 3 verse);
                ' chapter 4 here gives min "62004000" and max "62004021".
                DBTier.strChapterNr = "00" & DBTier.strChapterNr
            ElseIf Len(DBTier.strChapterNr) = 2 Then
                DBTier.strChapterNr = "0" & DBTier.strChapterNr
            End If

            'Get ID for min verse
            DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
            'Get ID for max verse
            DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & BookChap(CInt(DBTier.strChapterNr))

            'Chuyen trinh duyet
            showHtmSelect()

        End If

    End Sub
    ''' <summary>
    ''' Selects book 63, which has a single chapter; the steps match the book 62 handler.
    ''' </summary>
    Public Sub TSButton63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButton63.Click
        Dim BookChap() As String

        'If book is selected
        If IsNumeric(ChapterNr.Text) = False Then
        Else
            If CDbl(ChapterNr.Text) < 1 Then
                Exit Sub
            End If
            lblBook.Text = TSButton63.Text

            DBTier.strBookNr = "63"
            DBTier.totalChapNbr = 1

            ' Any chapter above 1 is reset, so this book always ends with min "63001000" and max
            ' "63001013".
            If CDbl(ChapterNr.Text) > DBTier.totalChapNbr Then
                ChapterNr.Text = "1"
                DBTier.strChapterNr = 1
            End If

            ReDim Preserve BookChap(DBTier.totalChapNbr)
            BookChap(1) = "013"

            'Get Current chapt nr
            DBTier.strChapterNr = ChapterNr.Text

            'Add 0 to one digit chapter numbers
            If Len(DBTier.strChapterNr) = 1 Then
                DBTier.strChapterNr = "00" & DBTier.strChapterNr
            ElseIf Len(DBTier.strChapterNr) = 2 Then
                DBTier.strChapterNr = "0" & DBTier.strChapterNr
            End If

            'Get ID for min verse
            DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
            'Get ID for max verse
            DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & BookChap(CInt(DBTier.strChapterNr))

            'Chuyen trinh duyet
            showHtmSelect()

        End If

    End Sub
    ''' <summary>
    ''' Selects single-chapter book 64; the range becomes "64001000" to "64001015".
    ''' </summary>
    Public Sub TSButton64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButton64.Click
        Dim BookChap() As String

        'If book is selected
        If IsNumeric(ChapterNr.Text) = False Then
        Else
            If CDbl(ChapterNr.Text) < 1 Then
                Exit Sub
            End If
            lblBook.Text = TSButton64.Text

            DBTier.strBookNr = "64"
            DBTier.totalChapNbr = 1

            ' Chapters above 1 are reset to 1, the only index BookChap holds for this book.
            If CDbl(ChapterNr.Text) > DBTier.totalChapNbr Then
                ChapterNr.Text = "1"
                DBTier.strChapterNr = 1
            End If

            ReDim Preserve BookChap(DBTier.totalChapNbr)
            BookChap(1) = "015"

            'Get Current chapt nr
            DBTier.strChapterNr = ChapterNr.Text

            'Add 0 to one digit chapter numbers
            If Len(DBTier.strChapterNr) = 1 Then
                DBTier.strChapterNr = "00" & DBTier.strChapterNr
            ElseIf Len(DBTier.strChapterNr) = 2 Then
                DBTier.strChapterNr = "0" & DBTier.strChapterNr
            End If

            'Get ID for min verse
            DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
            'Get ID for max verse
            DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & BookChap(CInt(DBTier.strChapterNr))

            'Chuyen trinh duyet
            showHtmSelect()

        End If

    End Sub
    ''' <summary>
    ''' Selects single-chapter book 65; the range becomes "65001000" to "65001025".
    ''' </summary>
    Public Sub TSButton65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButton65.Click
        Dim BookChap() As String

        'If book is selected
        If IsNumeric(ChapterNr.Text) = False Then
        Else
            If CDbl(ChapterNr.Text) < 1 Then
                Exit Sub
            End If
            lblBook.Text = TSButton65.Text

            DBTier.strBookNr = "65"
            DBTier.totalChapNbr = 1
            ' Chapters above 1 are reset to 1, the only index BookChap holds for this book.
            If CDbl(ChapterNr.Text) > DBTier.totalChapNbr Then
                ChapterNr.Text = "1"
                DBTier.strChapterNr = 1
            End If

            ReDim Preserve BookChap(DBTier.totalChapNbr)
            BookChap(1) = "025"

            'Get Current chapt nr
            DBTier.strChapterNr = ChapterNr.Text

            'Add 0 to one digit chapter numbers
            If Len(DBTier.strChapterNr) = 1 Then
                DBTier.strChapterNr = "00" & DBTier.strChapterNr
            ElseIf Len(DBTier.strChapterNr) = 2 Then
                DBTier.strChapterNr = "0" & DBTier.strChapterNr
            End If

            'Get ID for min verse
            DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
            'Get ID for max verse
            DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & BookChap(CInt(DBTier.strChapterNr))

            'Chuyen trinh duyet
            showHtmSelect()

        End If

    End Sub
    ''' <summary>
    ''' Selects book 66, which has 22 chapters; for chapter 15 the padded chapter is "015", giving
    ''' min "66015000" and max "66015008".
    ''' </summary>
    Public Sub TSButton66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButton66.Click
        Dim BookChap() As String

        'If book is selected
        If IsNumeric(ChapterNr.Text) = False Then
        Else
            If CDbl(ChapterNr.Text) < 1 Then
                Exit Sub
            End If
            lblBook.Text = TSButton66.Text

            DBTier.strBookNr = "66"
            DBTier.totalChapNbr = 22
            ' Chapter 23 or higher resets to 1, so CInt of the padded chapter always falls within
            ' BookChap's 1 to 22 range.
            If CDbl(ChapterNr.Text) > DBTier.totalChapNbr Then
                ChapterNr.Text = "1"
                DBTier.strChapterNr = 1
            End If

            ReDim Preserve BookChap(DBTier.totalChapNbr)
            BookChap(1) = "020"
            BookChap(2) = "029"
            BookChap(3) = "022"
            BookChap(4) = "011"
            BookChap(5) = "014"
            BookChap(6) = "017"
            BookChap(7) = "017"
            BookChap(8) = "013"
            BookChap(9) = "021"
            BookChap(10) = "011"
            BookChap(11) = "019"
            BookChap(12) = "017"
            BookChap(13) = "018"
            BookChap(14) = "020"
            BookChap(15) = "008"
            BookChap(16) = "021"
            BookChap(17) = "018"
            BookChap(18) = "024"
            BookChap(19) = "021"
            BookChap(20) = "015"
            BookChap(21) = "027"
            BookChap(22) = "021"

            'Get Current chapt nr
            DBTier.strChapterNr = ChapterNr.Text

            'Add 0 to one digit chapter numbers
            If Len(DBTier.strChapterNr) = 1 Then
                DBTier.strChapterNr = "00" & DBTier.strChapterNr
            ElseIf Len(DBTier.strChapterNr) = 2 Then
                ' Two-digit chapters get a single zero, e.g. "12" becomes "012", and index
                ' BookChap(12) = "017".
                DBTier.strChapterNr = "0" & DBTier.strChapterNr
            End If

            'Get ID for min verse
            DBTier.inVerseIDmin = DBTier.strBookNr & DBTier.strChapterNr & "000"
            'Get ID for max verse
            DBTier.inVerseIDmax = DBTier.strBookNr & DBTier.strChapterNr & BookChap(CInt(DBTier.strChapterNr))

            'Chuyen trinh duyet
            showHtmSelect()

        End If

    End Sub

    ''' <summary>
    ''' Removes the file named by filename and clears the path, so calling it again does nothing.
    ''' </summary>
    Private Sub DeleteTempFile()
        If filename = "" Then Exit Sub
        Try
            ' If File.Delete throws, the exception is discarded and filename keeps its value, so a
            ' later call tries the same file again.
            File.Delete(filename)
            filename = ""
        Catch ex As Exception

        End Try

    End Sub

#End Region

End Class
