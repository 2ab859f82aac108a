' Builds an HTML page that shows a range of verses from the CUVPY table with each Chinese
' character under its pinyin syllable, writes it to a file in the temporary folder and points the
' form's WebBrowser1 at that file. showHtm reads the rows in VerseID order and splits the pinyin
' column on spaces into a 1-based array whose slots pair index by index with the characters of the
' Chinese column. It then adds commas for 、 marks and records the first verse whose brackets or
' punctuation do not line up. Each verse becomes one or more two-row tables of 30 columns: a
' pinyin row with a tone image per syllable and a character row written as numeric character
' references. File number 1 is opened before the connection, and both are closed on success and on
' error; navigation happens only after the file is closed.
Imports System.Data.OleDb
Imports System.Drawing.Font
Imports System.Drawing.Graphics
Imports System.Drawing
Imports System.Text


Partial Public Class Browser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the verse range as strings and converts them with Val, so a non-numeric bound becomes
    ''' 0. DBTier.cfontSimpFlag picks the column Verse when it is 0 and VerseS otherwise, while the
    ''' pinyin always comes from VersePY. The page goes to tempPathString &amp; "neargod.net", which
    ''' is written anew on every call.
    ''' </summary>
    Private Sub showHtm(ByVal minVerseID As String, ByVal maxVerseID As String)
        Dim AsciiCode As String
        Dim unicode As UInteger
        Dim nn As Integer, t As Integer
        Dim numSpace As Integer, iii As Integer
        Dim stringVerseNum As String
        Dim cnnr As OleDbConnection
        Dim textNumber As Integer
        Dim cmdr As OleDbCommand
        Dim rdr As OleDbDataReader
        ' For each verse whose punctuation check fails, holds the number that verse gets in its
        ' first cell; t is the last filled index and starts from 0 on each call.
        Dim enPyNumPosNg() As Integer
        Dim cnstrBaB As String
        Dim htmTable6AA As String
        Dim htmTable1 As String
        Dim htmHead2 As String
        Dim htmTable85A As String
        Dim htmHead1 As String
        Dim htmTable8A As String
        Dim ii As Integer, k As Integer, i As Integer
        Dim prmMin, prmMax As New OleDbParameter
        Dim PosOfCommaChinese As Integer, startspace As Integer, lastSpace As Integer
        Dim PosOfSpace() As Integer, PosOfCharLeft() As Integer
        Dim PosOfPeriod As Integer
        ' PyArray00 holds the pinyin tokens and cuvChars the Chinese characters, both 1-based, and
        ' the code takes slot n of one to belong to slot n of the other, punctuation included.
        Dim PyArray00() As String, cuvChars() As String
        Dim numChar As Integer, maxLine As Integer
        Dim spaceStr As String
        Dim aChar As String
        Dim sqlStr As String
        Dim cuvText As String
        Dim cnstrPY As String
        Dim htmTable7 As String
        Dim htmTable85 As String
        Dim htmTable7A As String
        Dim htmTable2 As String
        Dim htmTable3 As String
        Dim htmTable4 As String
        Dim htmTable3A As String
        Dim textOneLine As String
        Dim whichChoice As String
        Dim ttAsciiCode() As String
        Dim htmTable6 As String
        Dim htmTable5A As String
        Dim htmTable6A As String
        Dim htmTable1A As String
        Dim enc As Encoding = System.Text.Encoding.Unicode
        ' A failing statement ends the page: the file and the connection are closed, the error is
        ' shown and the browser keeps the page it had.
        On Error GoTo PageFailed
        spaceStr = " "
        Dim html As String
        ' Running verse number shown in the first cell of each verse. It is a String, but + 1
        ' converts it to a number first, so "0" + 1 gives 1 rather than "01".
        Dim stringNum As String = 0
        Dim objGraphic As Graphics
        Dim fntVdo As Font
        Dim textSize As SizeF
        Dim bytes As Byte(), bytes2 As Byte(), bytes3 As Byte(), bytes4 As Byte(), bytes5 As Byte()

        If DBTier.cfontSimpFlag = 0 Then
            sqlStr = "SELECT VerseID, Verse, VersePY FROM CUVPY WHERE VerseID>=? AND VerseID <= ? ORDER BY VerseID"
        Else
            sqlStr = "SELECT VerseID, VerseS, VersePY FROM CUVPY WHERE VerseID>=? AND VerseID <= ? ORDER BY VerseID"
        End If
        cmdr = New OleDbCommand(sqlStr)
        prmMin.Value = Val(minVerseID)
        prmMax.Value = Val(maxVerseID)
        ' OleDb binds ? placeholders by position, so prmMin has to be added before prmMax to match
        ' VerseID>=? and VerseID <= ? in that order.
        cmdr.Parameters.Add(prmMin)
        cmdr.Parameters.Add(prmMax)
        cnnr = New OleDbConnection(DBTier.connectionString)

        htmHead1 = "<html>"
        htmHead2 = "<head>"
        html = "<meta http-equiv=Content-Type content=text/html; charset=UTF-8>"
        ' Each table has two rows: the first, with class py, holds tone images and pinyin, and the
        ' second (htmTable6, class wd) holds the characters. htmTable1A is a 30-pixel empty cell
        ' that opens a row.
        htmTable1 = "<table border='0' cellspacing='3' cellpadding='0'><tr align=center class='py'>"
        htmTable1A = "<td width='30'>&nbsp;</td>"
        htmTable2 = "<td><font size=2 face=" & Chr(34) & "Tahoma" & Chr(34) & "><img src='"
        htmTable3 = ".gif'><br>"
        htmTable3A = "</font></td>"
        htmTable4 = "<td><font size=2><br>"
        htmTable5A = "</tr>"
        htmTable6 = "<tr align=" & Chr(34) & "center" & Chr(34) & " class='wd'>"
        htmTable6A = "<font size=3 face=" & Chr(34) & "MingLiU" & Chr(34) & ">"
        htmTable6AA = "</font>"
        htmTable7 = "</table>"
        htmTable7A = "<td>"
        htmTable85 = "</td>"
        htmTable85A = "</head>"
        htmTable8A = "</html>"


        ' Characters per table row. The first row of a verse holds 29 characters after the number
        ' cell, and later rows hold 30 after an empty cell.
        textNumber = 30  ' 100% text
        cnstrBaB = tempPathString & "neargod.net"
        ' Closing file number 1 first releases any handle still held on that number. FileOpen in
        ' Output mode then starts the file empty.
        FileClose(1)
        FileOpen(1, cnstrBaB, OpenMode.Output)

        cnnr.Open()
        cmdr.Connection = cnnr
        rdr = cmdr.ExecuteReader(CommandBehavior.SingleResult)
        PrintLine(1, htmHead1)
        PrintLine(1, htmHead2)
        PrintLine(1, html)
        While rdr.Read()
            numSpace = 0
            numChar = 0
            ' VersePY holds tokens separated by single spaces, each a syllable that may end in a
            ' tone digit, or a punctuation mark.
            cnstrPY = rdr.GetString(2)
            ' Index 0 is a sentinel. PosOfSpace(0) = 0 makes the first token start at position 1,
            ' and PyArray00 is 1-based so that PyArray00(n) pairs with cuvChars(n).
            ReDim Preserve PosOfSpace(0)
            PosOfSpace(0) = 0
            ' Shrinking both arrays to one element discards the previous verse's positions and
            ' tokens before this verse is split.
            ReDim Preserve PyArray00(0)
            PyArray00(0) = ""

            numSpace = numSpace + 1

            ReDim Preserve PosOfSpace(numSpace)
            ' Only text followed by a space becomes a token. For "shen2 ai4 " the spaces at 6 and
            ' 10 give Mid(1, 5) = "shen2" and Mid(7, 3) = "ai4"; anything after the last space is
            ' left out.
            PosOfSpace(numSpace) = InStr(1, cnstrPY, spaceStr, CompareMethod.Text)
            If PosOfSpace(numSpace) > 0 Then
                ReDim Preserve PyArray00(numSpace)
                PyArray00(numSpace) = Mid(cnstrPY, PosOfSpace(numSpace - 1) + 1, PosOfSpace(numSpace) - PosOfSpace(numSpace - 1) - 1)
            End If

            ' Repeats until InStr returns 0. Two spaces in a row give an empty token, which still
            ' keeps its slot in the array.
            Do While PosOfSpace(numSpace) > 0
                numSpace = numSpace + 1
                ReDim Preserve PosOfSpace(numSpace)
                PosOfSpace(numSpace) = InStr(PosOfSpace(numSpace - 1) + 1, cnstrPY, spaceStr, CompareMethod.Text)
                If PosOfSpace(numSpace) > 0 Then
                    ReDim Preserve PyArray00(numSpace)
                    PyArray00(numSpace) = Mid(cnstrPY, PosOfSpace(numSpace - 1) + 1, PosOfSpace(numSpace) - PosOfSpace(numSpace - 1) - 1)
                    If PyArray00(numSpace) <> "" Then
                        numChar = numChar + 1
                    End If
                End If
            Loop

            cuvText = rdr.GetString(1)
            ReDim Preserve PosOfCharLeft(0)
            PosOfCharLeft(0) = 0
            ReDim Preserve cuvChars(0)
            cuvChars(0) = ""
            ' maxLine is the length in UTF-16 code units, which is also the number of byte pairs
            ' read from the encoded text further on.
            maxLine = Len(cuvText)

            For ii = 1 To maxLine
                ReDim Preserve cuvChars(ii)
                ' String indexing is 0-based, so character ii-1 goes to slot ii.
                cuvChars(ii) = cuvText(ii - 1)
            Next

            ' Insert a comma into the pinyin where a 、 has none
            stringVerseNum = "、"
            For ii = 1 To maxLine
                ' Example: for 甲、乙 with tokens jia3, yi3, at ii = 2 the token yi3 moves to slot 3
                ' and slot 2 becomes ",", giving jia3 , yi3. A 、 whose token is already , or . is
                ' left as it is.
                If cuvChars(ii) = stringVerseNum Then
                    If PyArray00(ii) = "," Then
                    ElseIf PyArray00(ii) = "." Then
                    Else
                        numSpace = numSpace + 1
                        ' The array grows by one and every token from ii onward shifts one slot
                        ' right, which keeps the pairing with cuvChars. numSpace goes up and back
                        ' down, so its value ends unchanged, and the numChar set here is replaced
                        ' once the loop ends.
                        ReDim Preserve PyArray00(UBound(PyArray00) + 1)

                        numChar = numSpace

                        For k = UBound(PyArray00) To ii + 1 Step -1
                            PyArray00(k) = PyArray00(k - 1)
                        Next
                        numSpace = numSpace - 1

                        PyArray00(ii) = ","
                    End If
                End If
            Next

            ' numChar now becomes the highest token index, not the count of non-empty tokens found
            ' while splitting.
            numChar = UBound(PyArray00)


            ' The bounds are fixed at the start, so this runs three times. Each pass drops the
            ' last slot from numChar if it is empty or a line feed: with 12 slots where 11 and 12
            ' are empty, numChar ends at 10.
            For k = numChar To numChar - 2 Step -1
                If PyArray00(numChar) = "" Or PyArray00(numChar) = Chr(10) Then
                    numChar = numChar - 1
                End If
            Next

            ' Checks that each 〔 and 〕 lines up with a token containing ( or ), and that each 、, 。
            ' or ‧ lines up with a token containing a comma or period. The first mismatch stores
            ' stringNum + 1, the number this verse is about to receive, and ends the check for the
            ' verse.
            For iii = 1 To maxLine
                If cuvChars(iii) = "〔" Then
                    aChar = "("
                    startspace = InStr(1, PyArray00(iii), aChar, CompareMethod.Text)
                    If startspace = 0 Then
                        t = t + 1
                        ReDim Preserve enPyNumPosNg(t)
                        enPyNumPosNg(t) = stringNum + 1
                        Exit For
                    End If
                ElseIf cuvChars(iii) = "〕" Then
                    aChar = ")"
                    lastSpace = InStr(1, PyArray00(iii), aChar, CompareMethod.Text)
                    If lastSpace = 0 Then
                        t = t + 1
                        ReDim Preserve enPyNumPosNg(t)
                        enPyNumPosNg(t) = stringNum + 1
                        Exit For
                    End If

                ElseIf cuvChars(iii) = "、" Then

                    aChar = ","
                    PosOfCommaChinese = InStr(1, PyArray00(iii), aChar, CompareMethod.Text)
                    aChar = "."
                    PosOfPeriod = InStr(1, PyArray00(iii), aChar, CompareMethod.Text)
                    If PosOfCommaChinese = 0 And PosOfPeriod = 0 Then
                        t = t + 1
                        ReDim Preserve enPyNumPosNg(t)
                        enPyNumPosNg(t) = stringNum + 1
                        Exit For
                    End If
                ElseIf cuvChars(iii) = "。" Then

                    aChar = ","
                    PosOfCommaChinese = InStr(1, PyArray00(iii), aChar, CompareMethod.Text)
                    aChar = "."
                    PosOfPeriod = InStr(1, PyArray00(iii), aChar, CompareMethod.Text)
                    If PosOfCommaChinese = 0 And PosOfPeriod = 0 Then
                        t = t + 1
                        ReDim Preserve enPyNumPosNg(t)
                        enPyNumPosNg(t) = stringNum + 1
                        Exit For
                    End If
                ElseIf cuvChars(iii) = "‧" Then

                    aChar = ","
                    PosOfCommaChinese = InStr(1, PyArray00(iii), aChar, CompareMethod.Text)
                    aChar = "."
                    PosOfPeriod = InStr(1, PyArray00(iii), aChar, CompareMethod.Text)
                    If PosOfCommaChinese = 0 And PosOfPeriod = 0 Then
                        t = t + 1
                        ReDim Preserve enPyNumPosNg(t)
                        enPyNumPosNg(t) = stringNum + 1
                        Exit For
                    End If

                End If
            Next iii
            '---------------------------------------------------------------

            whichChoice = ""
            ' Fit number of characters in width of screen
            For k = 1 To numChar
                whichChoice = whichChoice & PyArray00(k) & " "
                objGraphic = Me.CreateGraphics
                fntVdo = New Font("Tahoma", 9)
                textSize = objGraphic.MeasureString(whichChoice, fntVdo)
                fntVdo.Dispose()
                If textSize.Width > 744 Then
                    k = k - 1
                    objGraphic.Dispose()
                    Exit For
                End If
                objGraphic.Dispose()
            Next
            '------------------------------------------------------------------

            PrintLine(1, htmTable1)
            PrintLine(1, htmTable1A)
            ' i counts full 30-character blocks, and Int floors the division, so 75 characters
            ' give i = 2 and 45 give i = 1.
            i = Int(maxLine / textNumber)

            ' when contents are less than (textNumber) characters
            If maxLine < textNumber Then
                For ii = 1 To maxLine
                    ' Asc raises an error on an empty token, which sends control to PageFailed. A
                    ' first code of 97 or more is treated as a syllable; lower codes such as
                    ' punctuation get an empty cell.
                    AsciiCode = Asc(Mid(PyArray00(ii), 1, 1))
                    If AsciiCode >= 97 Or AsciiCode >= 122 Then
                        '--finding English word ---------------------------
                        ReDim Preserve ttAsciiCode(ii)
                        ' The token's last character is read as its tone. For shen2 the cell shows
                        ' 2.gif and the text becomes shen; a token without a final digit shows
                        ' 5.gif and keeps its text.
                        ttAsciiCode(ii) = Mid(PyArray00(ii), Len(PyArray00(ii)), 1)
                        If IsNumeric(ttAsciiCode(ii)) = True Then
                            textOneLine = htmTable2 & ttAsciiCode(ii) & htmTable3
                            PrintLine(1, textOneLine)
                        Else
                            textOneLine = htmTable2 & "5" & htmTable3
                            PrintLine(1, textOneLine)
                        End If
                        ' browser X position characters
                        If IsNumeric(ttAsciiCode(ii)) = True Then
                            PyArray00(ii) = Mid(PyArray00(ii), 1, Len(PyArray00(ii)) - 1)
                            textOneLine = PyArray00(ii) & htmTable3A
                            PrintLine(1, textOneLine)
                        Else
                            textOneLine = PyArray00(ii) & htmTable3A
                            PrintLine(1, textOneLine)
                        End If
                    Else
                        ' Punctuation gets an empty cell with a line break, so the pinyin row
                        ' keeps one cell per character.
                        textOneLine = htmTable4 & htmTable3A
                        PrintLine(1, textOneLine)
                    End If
                Next ii
                textOneLine = htmTable5A
                PrintLine(1, textOneLine)
                textOneLine = htmTable6
                PrintLine(1, textOneLine)
                stringNum = stringNum + 1
                ' The number cell comes before the characters, in the same column as the spacer
                ' cell that opens the pinyin row.
                textOneLine = htmTable7A & stringNum & htmTable85
                PrintLine(1, textOneLine)
                bytes = enc.GetBytes(cuvText)
                ' cuvText is re-encoded as UTF-16 and read in byte pairs. ii steps by 2, so bytes
                ' ii and ii+1 form the character at 0-based index ii/2.
                For ii = 0 To maxLine * 2 - 1 Step 2
                    ' Encoding.Unicode is UTF-16 little-endian, so each character takes two bytes,
                    ' low byte first, and high*256+low rebuilds the code unit. For 神 the bytes are
                    ' 5E 79, giving 121*256+94 = 31070, which is written as &#31070;.
                    unicode = bytes(ii + 1) * 256 + bytes(ii)
                    ' A numeric character reference keeps the written line plain ASCII and lets
                    ' the browser draw the character in MingLiU.
                    textOneLine = htmTable7A & htmTable6A & "&#" & unicode & ";" & htmTable6AA & htmTable85
                    PrintLine(1, textOneLine)
                Next ii

            Else
                ' A longer verse opens with only 29 pinyin cells, because the number cell takes
                ' one of the 30 columns of the character row.
                For ii = 1 To textNumber - 1
                    AsciiCode = Asc(Mid(PyArray00(ii), 1, 1))
                    If AsciiCode >= 97 Or AsciiCode >= 122 Then
                        '--finding English word ---------------------------
                        ReDim Preserve ttAsciiCode(ii)
                        ttAsciiCode(ii) = Mid(PyArray00(ii), Len(PyArray00(ii)), 1)
                        If IsNumeric(ttAsciiCode(ii)) = True Then
                            textOneLine = htmTable2 & ttAsciiCode(ii) & htmTable3
                            PrintLine(1, textOneLine)
                        Else
                            textOneLine = htmTable2 & "5" & htmTable3
                            PrintLine(1, textOneLine)
                        End If
                        ' browser X position characters
                        If IsNumeric(ttAsciiCode(ii)) = True Then
                            PyArray00(ii) = Mid(PyArray00(ii), 1, Len(PyArray00(ii)) - 1)
                            textOneLine = PyArray00(ii) & htmTable3A
                            PrintLine(1, textOneLine)
                        Else
                            textOneLine = PyArray00(ii) & htmTable3A
                            PrintLine(1, textOneLine)
                        End If
                    Else
                        textOneLine = htmTable4 & htmTable3A
                        PrintLine(1, textOneLine)
                    End If
                Next ii
                textOneLine = htmTable5A
                PrintLine(1, textOneLine)
                textOneLine = htmTable6
                PrintLine(1, textOneLine)
                stringNum = stringNum + 1
                textOneLine = htmTable7A & stringNum & htmTable85
                PrintLine(1, textOneLine)
                bytes2 = enc.GetBytes(cuvText)
                ' Bytes 0 to 57 are characters 1 to 29, the same indices as the pinyin cells just
                ' written.
                For ii = 0 To (textNumber - 1) * 2 - 1 Step 2
                    unicode = bytes2(ii + 1) * 256 + bytes2(ii)
                    textOneLine = htmTable7A & htmTable6A & "&#" & unicode & ";" & htmTable6AA & htmTable85
                    PrintLine(1, textOneLine)
                Next ii

                PrintLine(1, htmTable5A)
                PrintLine(1, htmTable7)
                textOneLine = htmTable7A & htmTable85
                PrintLine(1, textOneLine)

                ' Middle tables: block nn covers characters 30*nn to 30*nn+29. With 75 characters,
                ' block 1 covers 30 to 59 and the closing table covers 60 to 75.
                If i > 1 Then
                    For nn = 1 To i - 1
                        PrintLine(1, htmTable1)
                        PrintLine(1, htmTable1A)
                        For ii = textNumber * nn To textNumber * (nn + 1) - 1
                            AsciiCode = Asc(Mid(PyArray00(ii), 1, 1))
                            If AsciiCode >= 97 Or AsciiCode >= 122 Then
                                '--finding English word ---------------------------
                                ReDim Preserve ttAsciiCode(ii)
                                ttAsciiCode(ii) = Mid(PyArray00(ii), Len(PyArray00(ii)), 1)
                                If IsNumeric(ttAsciiCode(ii)) = True Then
                                    textOneLine = htmTable2 & ttAsciiCode(ii) & htmTable3
                                    PrintLine(1, textOneLine)
                                Else
                                    textOneLine = htmTable2 & "5" & htmTable3
                                    PrintLine(1, textOneLine)
                                End If
                                ' browser X position characters
                                If IsNumeric(ttAsciiCode(ii)) = True Then
                                    PyArray00(ii) = Mid(PyArray00(ii), 1, Len(PyArray00(ii)) - 1)
                                    textOneLine = PyArray00(ii) & htmTable3A
                                    PrintLine(1, textOneLine)
                                Else
                                    textOneLine = PyArray00(ii) & htmTable3A
                                    PrintLine(1, textOneLine)
                                End If
                            Else
                                textOneLine = htmTable4 & htmTable3A
                                PrintLine(1, textOneLine)
                            End If
                        Next ii
                        textOneLine = htmTable5A
                        PrintLine(1, textOneLine)
                        textOneLine = htmTable6
                        PrintLine(1, textOneLine)
                        PrintLine(1, htmTable1A)
                        bytes4 = enc.GetBytes(cuvText)
                        ' (30*nn - 1)*2 is the byte offset of 1-based character 30*nn, so the 60
                        ' bytes read here are the same 30 characters as the pinyin row above.
                        For ii = (textNumber * nn - 1) * 2 To (textNumber * nn - 1) * 2 + textNumber * 2 - 1 Step 2
                            unicode = bytes4(ii + 1) * 256 + bytes4(ii)

                            textOneLine = htmTable7A & htmTable6A & "&#" & unicode & ";" & htmTable6AA & htmTable85
                            PrintLine(1, textOneLine)
                        Next
                        PrintLine(1, htmTable5A)
                        PrintLine(1, htmTable7)
                    Next nn
                    ' The closing table takes what remains, from 30*i to maxLine, and its pinyin
                    ' row starts with an empty <td></td> rather than htmTable1A.
                    PrintLine(1, htmTable1)
                    textOneLine = htmTable7A & htmTable85
                    PrintLine(1, textOneLine)
                    For ii = textNumber * i To maxLine
                        AsciiCode = Asc(Mid(PyArray00(ii), 1, 1))
                        If AsciiCode >= 97 Or AsciiCode >= 122 Then
                            '--finding English word ---------------------------
                            ReDim Preserve ttAsciiCode(ii)
                            ttAsciiCode(ii) = Mid(PyArray00(ii), Len(PyArray00(ii)), 1)
                            If IsNumeric(ttAsciiCode(ii)) = True Then
                                textOneLine = htmTable2 & ttAsciiCode(ii) & htmTable3
                                PrintLine(1, textOneLine)
                            Else
                                textOneLine = htmTable2 & "5" & htmTable3
                                PrintLine(1, textOneLine)
                            End If
                            ' browser X position characters
                            If IsNumeric(ttAsciiCode(ii)) = True Then
                                PyArray00(ii) = Mid(PyArray00(ii), 1, Len(PyArray00(ii)) - 1)
                                textOneLine = PyArray00(ii) & htmTable3A
                                PrintLine(1, textOneLine)
                            Else
                                textOneLine = PyArray00(ii) & htmTable3A
                                PrintLine(1, textOneLine)
                            End If
                        Else
                            textOneLine = htmTable4 & htmTable3A
                            PrintLine(1, textOneLine)
                        End If
                    Next ii
                    textOneLine = htmTable5A
                    PrintLine(1, textOneLine)
                    textOneLine = htmTable6
                    PrintLine(1, textOneLine)
                    PrintLine(1, htmTable1A)
                    bytes3 = enc.GetBytes(cuvText)
                    ' Starts at the byte offset of character 30*i and runs to the last byte of the
                    ' text.
                    For ii = (textNumber * i - 1) * 2 To maxLine * 2 - 1 Step 2
                        unicode = bytes3(ii + 1) * 256 + bytes3(ii)
                        textOneLine = htmTable7A & htmTable6A & "&#" & unicode & ";" & htmTable6AA & htmTable85
                        PrintLine(1, textOneLine)
                    Next

                Else
                    ' With 30 to 59 characters i is 1, so there are no middle tables, and this
                    ' table holds characters 30 to maxLine; 45 characters give 16 columns.
                    PrintLine(1, htmTable1)
                    textOneLine = htmTable7A & htmTable85
                    PrintLine(1, textOneLine)
                    For ii = textNumber To maxLine
                        AsciiCode = Asc(Mid(PyArray00(ii), 1, 1))
                        If AsciiCode >= 97 Or AsciiCode >= 122 Then
                            '--finding English word ---------------------------
                            ReDim Preserve ttAsciiCode(ii)
                            ttAsciiCode(ii) = Mid(PyArray00(ii), Len(PyArray00(ii)), 1)
                            If IsNumeric(ttAsciiCode(ii)) = True Then
                                textOneLine = htmTable2 & ttAsciiCode(ii) & htmTable3
                                PrintLine(1, textOneLine)
                            Else
                                textOneLine = htmTable2 & "5" & htmTable3
                                PrintLine(1, textOneLine)
                            End If
                            ' browser X position characters
                            If IsNumeric(ttAsciiCode(ii)) = True Then
                                PyArray00(ii) = Mid(PyArray00(ii), 1, Len(PyArray00(ii)) - 1)
                                textOneLine = PyArray00(ii) & htmTable3A
                                PrintLine(1, textOneLine)
                            Else
                                textOneLine = PyArray00(ii) & htmTable3A
                                PrintLine(1, textOneLine)
                            End If
                        Else
                            textOneLine = htmTable4 & htmTable3A
                            PrintLine(1, textOneLine)
                        End If
                    Next ii
                    textOneLine = htmTable5A
                    PrintLine(1, textOneLine)
                    textOneLine = htmTable6
                    PrintLine(1, textOneLine)
                    PrintLine(1, htmTable1A)
                    bytes5 = enc.GetBytes(cuvText)
                    For ii = (textNumber - 1) * 2 To maxLine * 2 - 1 Step 2
                        unicode = bytes5(ii + 1) * 256 + bytes5(ii)
                        textOneLine = htmTable7A & htmTable6A & "&#" & unicode & ";" & htmTable6AA & htmTable85
                        PrintLine(1, textOneLine)
                    Next
                End If
            End If
            ' Closes the last row and table of the verse, whichever branch wrote it.
            PrintLine(1, htmTable5A)
            PrintLine(1, htmTable7)

        End While
        ' Closes the head and html elements after the last verse; all tables are written inside
        ' head.
        PrintLine(1, htmTable85A)
        PrintLine(1, htmTable8A)
        ' The file is closed before navigation so the browser reads the complete page.
        FileClose(1)
        cnnr.Close()
        ' Pointing WebBrowser1 at the file loads the new page; on error this line is skipped and
        ' the previous page stays.
        WebBrowser1.Url = New System.Uri(cnstrBaB)
        Exit Sub
PageFailed:
        ' Closing file 1 and the connection here leaves neither open when a verse fails partway,
        ' and the partly written file is not loaded.
        FileClose(1)
        cnnr.Close()
        MsgBox(Err.Description)

    End Sub

End Class
