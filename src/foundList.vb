' Searches the CUVPY table through OleDb for verses containing one or two search terms, shows the
' hits in a ListView, and lets the user open or bookmark a hit. On load, VerseSearch picks the
' column to match using the KJVOnOffFlag and cfontSimpFlag globals and the characters of the first
' term. It fills a DataSet and sets the shared countTable. The load handler then splits each row's
' verse ID into book, chapter and verse and fills the list. It also keeps IDs and texts in 1-based
' global arrays in list order, which the double-click and right-click handlers read back by list
' index plus one.
Imports System.Data.OleDb
Imports System.Data.OleDb.OleDbConnection
Imports System.Data.OleDb.OleDbTransaction
Imports System.Int32
Imports SpeechLib

Imports System
Imports System.Windows.Forms
Public Class foundList


    ''' <summary>
    ''' Builds the result list from VerseSearch and rebuilds gstrVerseID, gstrVerse and gstrVersePY
    ''' row by row with ReDim Preserve, so the arrays stay parallel to the list items.
    ''' </summary>
    Private Sub foundList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ds As DataSet
        Dim Book As String
        Dim Chapter As String
        Dim Verse As String
        Dim gstrVerseOne As String
        Dim gstrVerses As String

        Dim ChapterNr As Integer
        Dim VerseNr As Integer
        Dim ii As Integer
        Me.lvwFoundVerses.Items.Clear()
        ' VerseSearch sets countTable as a side effect, and the branch below reads it, so the
        ' search must run before the test.
        ds = VerseSearch(seekVersePY, seekVerse)

        Me.lvwFoundVerses.FullRowSelect = False
        ' With no rows the list stays empty, has no column headers, and only the message box
        ' appears.
        If countTable = 0 Then
            MsgBox("No scriptures found!", MsgBoxStyle.OkOnly, "Search Scriptures")
            Exit Sub
        Else

            Me.Text = "Scriptures Output（" & countTable & " verses）"
            ' Arguments come in triples of caption, width and alignment; the row values added
            ' below must follow this same column order.
            ListViewMakeColumnHeaders(Me.lvwFoundVerses, _
                        "Book", 100, HorizontalAlignment.Left, _
                        "Chapter", 70, HorizontalAlignment.Center, _
                        "Verse", 50, HorizontalAlignment.Center, _
                        "Scriptures", 1500, HorizontalAlignment.Left)
            ' ii starts at zero and is incremented before each use, so the arrays are filled from
            ' index 1 and row i lands at index i + 1. Slot 0 stays unused, and both click handlers
            ' depend on this offset.
            For i = 0 To countTable - 1
                ii = ii + 1
                ReDim Preserve gstrVerseID(ii)

                ' Column 1 holds the verse ID: a book number of any length followed by a
                ' three-digit chapter and a three-digit verse. For example, "43003016" has length
                ' 8, so Book is the first 2 characters "43", Chapter is Mid from 3 for 3 ("003")
                ' and Verse is Mid from 6 for 3 ("016").
                gstrVerses = ds.Tables(0).Rows(i)(1).ToString
                gstrVerseID(ii) = ds.Tables(0).Rows(i)(1).ToString
                Book = Mid(gstrVerses, 1, Len(gstrVerses) - 6)
                Chapter = Mid$(gstrVerses, Len(Book) + 1, 3)
                Verse = Mid$(gstrVerses, Len(Book) + 4, 3)


                ReDim Preserve gstrVerse(ii)
                ' The flags choose the text column. With KJVOnOffFlag 0, column 2 or 3 is shown
                ' depending on cfontSimpFlag. Otherwise column 6 is shown while gstrVerse still
                ' stores column 3.
                If KJVOnOffFlag = 0 Then
                    If cfontSimpFlag = 0 Then
                        gstrVerseOne = ds.Tables(0).Rows(i)(2).ToString
                        gstrVerse(ii) = ds.Tables(0).Rows(i)(2).ToString
                    Else
                        gstrVerseOne = ds.Tables(0).Rows(i)(3).ToString
                        gstrVerse(ii) = ds.Tables(0).Rows(i)(3).ToString
                    End If
                Else
                    gstrVerseOne = ds.Tables(0).Rows(i)(6).ToString
                    gstrVerse(ii) = ds.Tables(0).Rows(i)(3).ToString
                End If
                ' This runs only after Chapter and Verse are cut out, because their Mid offsets
                ' use Len(Book) of the numeric string, and the book name has a different length.
                Book = cvtoBookName(Book)

                ' CInt drops the zero padding, so "003" becomes 3. The integers are then passed
                ' into the String ParamArray by implicit conversion.
                ChapterNr = CInt(Chapter)
                VerseNr = CInt(Verse)
                ListViewMakeRow(Me.lvwFoundVerses, Book, ChapterNr, VerseNr, gstrVerseOne)


                ' gstrVersePY always takes column 3, whatever the flags are.
                ReDim Preserve gstrVersePY(ii)
                gstrVersePY(ii) = ds.Tables(0).Rows(i)(3).ToString

            Next
        End If


    End Sub
    ''' <summary>
    ''' The first value becomes the item's text in the first column, and each further value is added
    ''' as a subitem in argument order. The caller's order must therefore match the column headers.
    ''' </summary>
    Private Sub ListViewMakeRow(ByVal lvw As ListView, _
        ByVal item_title As String, ByVal ParamArray subitem_titles() As String)
        Dim new_item As ListViewItem = lvw.Items.Add(item_title)
        For i As Integer = subitem_titles.GetLowerBound(0) To _
                           subitem_titles.GetUpperBound(0)
            new_item.SubItems.Add(subitem_titles(i))
        Next i
    End Sub
    ''' <summary>
    ''' header_info is read in steps of three, so its length must be a multiple of three. A partial
    ''' triple at the end would index past the array. DirectCast needs an exact boxed Integer for
    ''' the width and a HorizontalAlignment for the alignment. Existing columns are cleared first,
    ''' so a second call replaces the headers instead of appending.
    ''' </summary>
    Private Sub ListViewMakeColumnHeaders(ByVal lvw As ListView, _
        ByVal ParamArray header_info() As Object)
        lvw.Columns.Clear()
        For i As Integer = header_info.GetLowerBound(0) To _
                           header_info.GetUpperBound(0) Step 3

            lvw.Columns.Add( _
                                        DirectCast(header_info(i), String), _
                                        DirectCast(header_info(i + 1), Integer), _
                                        DirectCast(header_info(i + 2),  _
                                              HorizontalAlignment))
        Next i
    End Sub
    Private Sub foundList_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDoubleClick

    End Sub

    Private Sub AddSeekParameters(ByVal adapter As OleDb.OleDbDataAdapter, ByVal VerseSeekPY As String, ByVal VerseSeek As String)
        adapter.SelectCommand.Parameters.AddWithValue("@seekPY", If(VerseSeekPY, ""))
        If VerseSeek <> "" Then
            adapter.SelectCommand.Parameters.AddWithValue("@seek", VerseSeek)
        End If
    End Sub

    ''' <summary>
    ''' Runs exactly one query and returns as soon as it has filled the DataSet. Each query matches
    ''' a term with InStr(...) &gt; 0 (substring containment), requires both terms when two are
    ''' given, and orders by VerseID. countTable is set to the row count before returning.
    ''' </summary>
    Function VerseSearch(ByVal VerseSeekPY As String, ByVal VerseSeek As String) As DataSet
        Dim pyStr(4) As String
        ' With KJVOnOffFlag 0, the first term's characters pick the column in this order: any
        ' digit 1 to 5, then any vowel, and otherwise the plain verse text.
        If KJVOnOffFlag = 0 Then
            pyStr(0) = "a" : pyStr(1) = "e" : pyStr(2) = "i" : pyStr(3) = "o" : pyStr(4) = "u"
            Dim SQLStr As String = ""

            Dim i As Integer
            Dim sQ As String, ic As Int32


            ' If VerseSeekPY contains any digit from 1 to 5, the VersePY column is searched. For
            ' example, "shen2" contains "2", so the VersePY query runs and the function returns at
            ' once.
            For i = 1 To 5
                sQ = CStr(i)
                ic = InStr(VerseSeekPY, sQ, CompareMethod.Text)

                If ic > 0 Then
                    If VerseSeek = "" Then
                        SQLStr = "SELECT * FROM CUVPY WHERE  InStr(1, VersePY, ? ) > 0 ORDER BY VerseID"
                    Else

                        SQLStr = "SELECT * FROM CUVPY WHERE " _
                        & " InStr(1, VersePY, ? ) > 0 AND InStr(1, VersePY, ? ) > 0" _
                            & " ORDER BY VerseID"
                    End If
                    Dim connection As New OleDb.OleDbConnection(connectionString)
                    Dim adapter As New OleDb.OleDbDataAdapter(SQLStr, connection)
                    AddSeekParameters(adapter, VerseSeekPY, VerseSeek)
                    Dim ds As New DataSet
                    adapter.Fill(ds, "CUVPY")
                    countTable = ds.Tables("CUVPY").Rows.Count
                    Return ds
                End If
            Next i

            ' This is reached only when no digit 1 to 5 was found. Any of a, e, i, o or u selects
            ' VersePYx, compared case-insensitively through CompareMethod.Text, so "Shen" matches
            ' on "e".
            For i = 0 To 4
                sQ = pyStr(i)
                ic = InStr(VerseSeekPY, sQ, CompareMethod.Text)

                If ic > 0 Then
                    If VerseSeek = "" Then
                        SQLStr = "SELECT * FROM CUVPY WHERE  InStr(1, VersePYx, ? ) > 0 ORDER BY VerseID"
                    Else

                        SQLStr = "SELECT * FROM CUVPY WHERE " _
                        & " InStr(1, VersePYx, ? ) > 0 AND InStr(1, VersePYx, ? ) > 0" _
                            & " ORDER BY VerseID"
                    End If
                    Dim connection As New OleDb.OleDbConnection(connectionString)
                    Dim adapter As New OleDb.OleDbDataAdapter(SQLStr, connection)
                    AddSeekParameters(adapter, VerseSeekPY, VerseSeek)
                    Dim ds As New DataSet
                    adapter.Fill(ds, "CUVPY")
                    countTable = ds.Tables("CUVPY").Rows.Count
                    Return ds
                End If
            Next i

            ' With neither digits nor vowels, Verse or VerseS is searched depending on
            ' cfontSimpFlag. VerseSeekPY is still bound as the first term.
            If VerseSeek = "" Then
                If cfontSimpFlag = 0 Then
                    SQLStr = "SELECT * FROM CUVPY WHERE  InStr(1, Verse, ? ) > 0 ORDER BY VerseID"
                Else
                    SQLStr = "SELECT * FROM CUVPY WHERE  InStr(1, VerseS, ? ) > 0 ORDER BY VerseID"
                End If
            Else
                If cfontSimpFlag = 0 Then
                    SQLStr = "SELECT * FROM CUVPY WHERE " _
                    & " InStr(1, Verse, ? ) > 0 AND InStr(1, Verse, ? ) > 0" _
                                & " ORDER BY VerseID"
                Else
                    SQLStr = "SELECT * FROM CUVPY WHERE " _
                         & " InStr(1, VerseS, ? ) > 0 AND InStr(1, VerseS, ? ) > 0" _
                                     & " ORDER BY VerseID"
                End If
            End If
            ' The connection is never opened here; Fill opens a closed connection itself and
            ' closes it again afterwards.
            Dim connection5 As New OleDb.OleDbConnection(connectionString)
            Dim adapter5 As New OleDb.OleDbDataAdapter(SQLStr, connection5)
            AddSeekParameters(adapter5, VerseSeekPY, VerseSeek)
            Dim ds5 As New DataSet
            adapter5.Fill(ds5, "CUVPY")
            countTable = ds5.Tables("CUVPY").Rows.Count
            Return ds5

        Else

            ' With the KJV flag set, the KJV column is searched directly, without the character
            ' tests above.
            Dim SQLStr As String = ""
            If VerseSeek = "" Then
                SQLStr = "SELECT * FROM CUVPY WHERE  InStr(1, KJV, ? ) > 0 ORDER BY VerseID"
            Else


                SQLStr = "SELECT * FROM CUVPY WHERE " _
                      & " InStr(1, KJV, ? ) > 0 AND InStr(1, KJV, ? ) > 0" _
                                  & " ORDER BY VerseID"
            End If
            Dim connection50 As New OleDb.OleDbConnection(connectionString)
            Dim adapter50 As New OleDb.OleDbDataAdapter(SQLStr, connection50)
            AddSeekParameters(adapter50, VerseSeekPY, VerseSeek)
            Dim ds50 As New DataSet
            adapter50.Fill(ds50, "CUVPY")
            countTable = ds50.Tables("CUVPY").Rows.Count
            Return ds50

        End If

    End Function

    ''' <summary>
    ''' Maps the selected row back to its verse ID through gstrVerseID(index + 1) and parses it the
    ''' same way as the load handler. It then stores the parts in the shared strBookNr, strChapterNr
    ''' and strVerseNr and sets Browser.ChapterNr. Only after that does it invoke the click handler
    ''' of the book button with the same number, so those values are already in place when that
    ''' handler runs.
    ''' </summary>
    Private Sub lvwFoundVerses_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwFoundVerses.DoubleClick

        Dim iSele As Integer
        Dim ichap As Integer
        ' This needs a selected item; SelectedItems(0) throws when the selection is empty.
        iSele = Me.lvwFoundVerses.SelectedItems(0).Index

        Dim VerseID As String = gstrVerseID(iSele + 1)
        strBookNr = Mid(VerseID, 1, Len(VerseID) - 6)
        strChapterNr = Mid$(VerseID, Len(strBookNr) + 1, 3)
        ichap = CInt(strChapterNr)
        ' The round trip through CInt removes the padding, so "003" is stored as "3". strVerseNr
        ' keeps its three digits, for example "016".
        strChapterNr = CStr(ichap)
        Browser.ChapterNr.Text = ichap
        strVerseNr = Mid$(VerseID, Len(strBookNr) + 4, 3)

        ' Only the exact strings "1" to "66" dispatch to a handler. Any other book number calls
        ' nothing, although the globals and the chapter box have already been changed.
        If strBookNr = "1" Then
            Browser.TSButton1_Click(sender, e)
        ElseIf strBookNr = "2" Then
            Browser.TSButton2_Click(sender, e)
        ElseIf strBookNr = "3" Then
            Browser.TSButton3_Click(sender, e)
        ElseIf strBookNr = "4" Then
            Browser.TSButton4_Click(sender, e)
        ElseIf strBookNr = "5" Then
            Browser.TSButton5_Click(sender, e)
        ElseIf strBookNr = "6" Then
            Browser.TSButton6_Click(sender, e)
        ElseIf strBookNr = "7" Then
            Browser.TSButton7_Click(sender, e)
        ElseIf strBookNr = "8" Then
            Browser.TSButton8_Click(sender, e)
        ElseIf strBookNr = "9" Then
            Browser.TSButton9_Click(sender, e)
        ElseIf strBookNr = "10" Then
            Browser.TSButton10_Click(sender, e)
        ElseIf strBookNr = "11" Then
            Browser.TSButton11_Click(sender, e)
        ElseIf strBookNr = "12" Then
            Browser.TSButton12_Click(sender, e)
        ElseIf strBookNr = "13" Then
            Browser.TSButton13_Click(sender, e)
        ElseIf strBookNr = "14" Then
            Browser.TSButton14_Click(sender, e)
        ElseIf strBookNr = "15" Then
            Browser.TSButton15_Click(sender, e)
        ElseIf strBookNr = "16" Then
            Browser.TSButton16_Click(sender, e)
        ElseIf strBookNr = "17" Then
            Browser.TSButton17_Click(sender, e)
        ElseIf strBookNr = "18" Then
            Browser.TSButton18_Click(sender, e)
        ElseIf strBookNr = "19" Then
            Browser.TSButton19_Click(sender, e)
        ElseIf strBookNr = "20" Then
            Browser.TSButton20_Click(sender, e)
        ElseIf strBookNr = "21" Then
            Browser.TSButton21_Click(sender, e)
        ElseIf strBookNr = "22" Then
            Browser.TSButton22_Click(sender, e)
        ElseIf strBookNr = "23" Then
            Browser.TSButton23_Click(sender, e)
        ElseIf strBookNr = "24" Then
            Browser.TSButton24_Click(sender, e)
        ElseIf strBookNr = "25" Then
            Browser.TSButton25_Click(sender, e)
        ElseIf strBookNr = "26" Then
            Browser.TSButton26_Click(sender, e)
        ElseIf strBookNr = "27" Then
            Browser.TSButton27_Click(sender, e)
        ElseIf strBookNr = "28" Then
            Browser.TSButton28_Click(sender, e)
        ElseIf strBookNr = "29" Then
            Browser.TSButton29_Click(sender, e)
        ElseIf strBookNr = "30" Then
            Browser.TSButton30_Click(sender, e)
        ElseIf strBookNr = "31" Then
            Browser.TSButton31_Click(sender, e)
        ElseIf strBookNr = "32" Then
            Browser.TSButton32_Click(sender, e)
        ElseIf strBookNr = "33" Then
            Browser.TSButton33_Click(sender, e)
        ElseIf strBookNr = "34" Then
            Browser.TSButton34_Click(sender, e)
        ElseIf strBookNr = "35" Then
            Browser.TSButton35_Click(sender, e)
        ElseIf strBookNr = "36" Then
            Browser.TSButton36_Click(sender, e)
        ElseIf strBookNr = "37" Then
            Browser.TSButton37_Click(sender, e)
        ElseIf strBookNr = "38" Then
            Browser.TSButton38_Click(sender, e)
        ElseIf strBookNr = "39" Then
            Browser.TSButton39_Click(sender, e)
        ElseIf strBookNr = "40" Then
            Browser.TSButton40_Click(sender, e)
        ElseIf strBookNr = "41" Then
            Browser.TSButton41_Click(sender, e)
        ElseIf strBookNr = "42" Then
            Browser.TSButton42_Click(sender, e)
        ElseIf strBookNr = "43" Then
            Browser.TSButton43_Click(sender, e)
        ElseIf strBookNr = "44" Then
            Browser.TSButton44_Click(sender, e)
        ElseIf strBookNr = "45" Then
            Browser.TSButton45_Click(sender, e)
        ElseIf strBookNr = "46" Then
            Browser.TSButton46_Click(sender, e)
        ElseIf strBookNr = "47" Then
            Browser.TSButton47_Click(sender, e)
        ElseIf strBookNr = "48" Then
            Browser.TSButton48_Click(sender, e)
        ElseIf strBookNr = "49" Then
            Browser.TSButton49_Click(sender, e)
        ElseIf strBookNr = "50" Then
            Browser.TSButton50_Click(sender, e)
        ElseIf strBookNr = "51" Then
            Browser.TSButton51_Click(sender, e)
        ElseIf strBookNr = "52" Then
            Browser.TSButton52_Click(sender, e)
        ElseIf strBookNr = "53" Then
            Browser.TSButton53_Click(sender, e)
        ElseIf strBookNr = "54" Then
            Browser.TSButton54_Click(sender, e)
        ElseIf strBookNr = "55" Then
            Browser.TSButton55_Click(sender, e)
        ElseIf strBookNr = "56" Then
            Browser.TSButton56_Click(sender, e)
        ElseIf strBookNr = "57" Then
            Browser.TSButton57_Click(sender, e)
        ElseIf strBookNr = "58" Then
            Browser.TSButton58_Click(sender, e)
        ElseIf strBookNr = "59" Then
            Browser.TSButton59_Click(sender, e)
        ElseIf strBookNr = "60" Then
            Browser.TSButton60_Click(sender, e)
        ElseIf strBookNr = "61" Then
            Browser.TSButton61_Click(sender, e)
        ElseIf strBookNr = "62" Then
            Browser.TSButton62_Click(sender, e)
        ElseIf strBookNr = "63" Then
            Browser.TSButton63_Click(sender, e)
        ElseIf strBookNr = "64" Then
            Browser.TSButton64_Click(sender, e)
        ElseIf strBookNr = "65" Then
            Browser.TSButton65_Click(sender, e)
        ElseIf strBookNr = "66" Then
            Browser.TSButton66_Click(sender, e)
        End If
    End Sub


    'Context Menu. * * * * * *

    '---------------------------------------------------
    Private Sub lvwFoundVerses_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvwFoundVerses.MouseDown
        ' With On Error Resume Next, a failing statement is skipped and the next one runs. If
        ' nothing is selected, iSele keeps 0 and gstrVerseID(1), the first stored hit, is used.
        On Error Resume Next
        '右击菜单
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim iSele As Integer
            Dim ichap As Integer
            iSele = lvwFoundVerses.SelectedItems(0).Index

            ' This uses the same ID parsing as the double-click handler and writes the same shared
            ' strBookNr, strChapterNr, strVerseNr and Browser.ChapterNr. A right-click therefore
            ' changes that state without opening the book.
            Dim VerseID As String = gstrVerseID(iSele + 1)
            strBookNr = Mid(VerseID, 1, Len(VerseID) - 6)
            strChapterNr = Mid$(VerseID, Len(strBookNr) + 1, 3)
            ichap = CInt(strChapterNr)
            strChapterNr = CStr(ichap)
            Browser.ChapterNr.Text = ichap
            strVerseNr = Mid$(VerseID, Len(strBookNr) + 4, 3)

            ' The bookmark fields are filled before Show. The verse goes through CInt, so "016"
            ' appears as 16.
            BookMarks.txtBookID.Text = cvtoBookName(strBookNr)
            BookMarks.txtChapID.Text = ichap
            BookMarks.txtVerseID.Text = CInt(strVerseNr)

            BookMarks.Show()

        End If
    End Sub
    ''' <summary>
    ''' Looks up the book name from the Text of the Browser button with the same number. Only the
    ''' exact strings "1" to "66" match, so a padded "01" or any other value returns an empty
    ''' string. With no As clause, the return type is Object.
    ''' </summary>
    Function cvtoBookName(ByVal inBookNr As String)
        Dim cvBook As String = ""
        If inBookNr = "1" Then
            cvBook = Browser.TSButton1.Text
        ElseIf inBookNr = "2" Then
            cvBook = Browser.TSButton2.Text
        ElseIf inBookNr = "3" Then
            cvBook = Browser.TSButton3.Text
        ElseIf inBookNr = "4" Then
            cvBook = Browser.TSButton4.Text
        ElseIf inBookNr = "5" Then
            cvBook = Browser.TSButton5.Text
        ElseIf inBookNr = "6" Then
            cvBook = Browser.TSButton6.Text
        ElseIf inBookNr = "7" Then
            cvBook = Browser.TSButton7.Text
        ElseIf inBookNr = "8" Then
            cvBook = Browser.TSButton8.Text
        ElseIf inBookNr = "9" Then
            cvBook = Browser.TSButton9.Text
        ElseIf inBookNr = "10" Then
            cvBook = Browser.TSButton10.Text
        ElseIf inBookNr = "11" Then
            cvBook = Browser.TSButton11.Text
        ElseIf inBookNr = "12" Then
            cvBook = Browser.TSButton12.Text
        ElseIf inBookNr = "13" Then
            cvBook = Browser.TSButton13.Text
        ElseIf inBookNr = "14" Then
            cvBook = Browser.TSButton14.Text
        ElseIf inBookNr = "15" Then
            cvBook = Browser.TSButton15.Text
        ElseIf inBookNr = "16" Then
            cvBook = Browser.TSButton16.Text
        ElseIf inBookNr = "17" Then
            cvBook = Browser.TSButton17.Text
        ElseIf inBookNr = "18" Then
            cvBook = Browser.TSButton18.Text
        ElseIf inBookNr = "19" Then
            cvBook = Browser.TSButton19.Text
        ElseIf inBookNr = "20" Then
            cvBook = Browser.TSButton20.Text
        ElseIf inBookNr = "21" Then
            cvBook = Browser.TSButton21.Text
        ElseIf inBookNr = "22" Then
            cvBook = Browser.TSButton22.Text
        ElseIf inBookNr = "23" Then
            cvBook = Browser.TSButton23.Text
        ElseIf inBookNr = "24" Then
            cvBook = Browser.TSButton24.Text
        ElseIf inBookNr = "25" Then
            cvBook = Browser.TSButton25.Text
        ElseIf inBookNr = "26" Then
            cvBook = Browser.TSButton26.Text
        ElseIf inBookNr = "27" Then
            cvBook = Browser.TSButton27.Text
        ElseIf inBookNr = "28" Then
            cvBook = Browser.TSButton28.Text
        ElseIf inBookNr = "29" Then
            cvBook = Browser.TSButton29.Text
        ElseIf inBookNr = "30" Then
            cvBook = Browser.TSButton30.Text
        ElseIf inBookNr = "31" Then
            cvBook = Browser.TSButton31.Text
        ElseIf inBookNr = "32" Then
            cvBook = Browser.TSButton32.Text
        ElseIf inBookNr = "33" Then
            cvBook = Browser.TSButton33.Text
        ElseIf inBookNr = "34" Then
            cvBook = Browser.TSButton34.Text
        ElseIf inBookNr = "35" Then
            cvBook = Browser.TSButton35.Text
        ElseIf inBookNr = "36" Then
            cvBook = Browser.TSButton36.Text
        ElseIf inBookNr = "37" Then
            cvBook = Browser.TSButton37.Text
        ElseIf inBookNr = "38" Then
            cvBook = Browser.TSButton38.Text
        ElseIf inBookNr = "39" Then
            cvBook = Browser.TSButton39.Text
        ElseIf inBookNr = "40" Then
            cvBook = Browser.TSButton40.Text
        ElseIf inBookNr = "41" Then
            cvBook = Browser.TSButton41.Text
        ElseIf inBookNr = "42" Then
            cvBook = Browser.TSButton42.Text
        ElseIf inBookNr = "43" Then
            cvBook = Browser.TSButton43.Text
        ElseIf inBookNr = "44" Then
            cvBook = Browser.TSButton44.Text
        ElseIf inBookNr = "45" Then
            cvBook = Browser.TSButton45.Text
        ElseIf inBookNr = "46" Then
            cvBook = Browser.TSButton46.Text
        ElseIf inBookNr = "47" Then
            cvBook = Browser.TSButton47.Text
        ElseIf inBookNr = "48" Then
            cvBook = Browser.TSButton48.Text
        ElseIf inBookNr = "49" Then
            cvBook = Browser.TSButton49.Text
        ElseIf inBookNr = "50" Then
            cvBook = Browser.TSButton50.Text
        ElseIf inBookNr = "51" Then
            cvBook = Browser.TSButton51.Text
        ElseIf inBookNr = "52" Then
            cvBook = Browser.TSButton52.Text
        ElseIf inBookNr = "53" Then
            cvBook = Browser.TSButton53.Text
        ElseIf inBookNr = "54" Then
            cvBook = Browser.TSButton54.Text
        ElseIf inBookNr = "55" Then
            cvBook = Browser.TSButton55.Text
        ElseIf inBookNr = "56" Then
            cvBook = Browser.TSButton56.Text
        ElseIf inBookNr = "57" Then
            cvBook = Browser.TSButton57.Text
        ElseIf inBookNr = "58" Then
            cvBook = Browser.TSButton58.Text
        ElseIf inBookNr = "59" Then
            cvBook = Browser.TSButton59.Text
        ElseIf inBookNr = "60" Then
            cvBook = Browser.TSButton60.Text
        ElseIf inBookNr = "61" Then
            cvBook = Browser.TSButton61.Text
        ElseIf inBookNr = "62" Then
            cvBook = Browser.TSButton62.Text
        ElseIf inBookNr = "63" Then
            cvBook = Browser.TSButton63.Text
        ElseIf inBookNr = "64" Then
            cvBook = Browser.TSButton64.Text
        ElseIf inBookNr = "65" Then
            cvBook = Browser.TSButton65.Text
        ElseIf inBookNr = "66" Then
            cvBook = Browser.TSButton66.Text
        End If
        Return cvBook
    End Function
End Class
