' Builds an HTML page showing only pinyin for a range of verses, then displays it in the form's
' browser control. One method reads each verse's Chinese characters and its space-separated pinyin
' from the CUVPY table. It lines up the syllables with the characters by position. For each verse
' it writes tables: the first cell holds the verse's running number, then each character gets a
' cell with a tone image above the syllable, minus its tone digit. Rows break every 26 characters,
' and the browser is pointed at the file only after the file and connection are closed.
Imports System.Data.OleDb
Imports System.Text
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports SpeechLib
Imports System.Drawing.Text

Partial Public Class Browser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Folder prefix for the generated page. The file name is appended with no separator added, so
    ''' this value has to end with one, and it has to be absolute for the Uri built at the end.
    ''' </summary>
    Dim tempPathString As String

    ''' <summary>
    ''' Parses and writes in a single pass: each row from the reader is turned into markup on file
    ''' number 1 before the next row is read. The connection and the file therefore stay open
    ''' together until the last verse. An empty range still produces a file that holds only the html
    ''' and head tags.
    ''' </summary>
    Private Sub showHtmOnlyPY(ByVal minVerseID As String, ByVal maxVerseID As String)
        Dim i As Int32
        Dim Sql As String, myConnection As OleDbConnection
        Dim ResultDataReader As OleDbDataReader
        Dim myCom3 As OleDbCommand
        Dim txtFilename As String
        Dim iCrMx As Integer, iCrOnMx As Integer, CrMx() As Integer, CrOnMx() As Integer, OnMx() As Integer
        Dim iCrMxB As Integer, i1 As Integer, iLen As Integer

        Dim sMx As String()
        Dim strQ As String

        Dim iCr As String, AQMi() As String, Ai As String, Qj As String
        Dim iI As Integer
        Dim AQSearchStr As String
        Dim iTar As Integer
        Dim TarCrS As Integer
        Dim strCU As String, strWord As String, strAPC As String, strPre As String
        Dim ArrAccword() As String
        Dim strGoodInS As Integer, strGoodInY As Integer, strGoodInX As Integer, strGoodInYc As Integer
        Dim CountVerseOnePs As Int32

        ' A failing statement ends the page: the file and the connection are closed, the error is
        ' shown and the browser keeps the page it had.
        On Error GoTo PageFailed
        ' Syllables in VersePY are split at single spaces, so two spaces in a row produce an empty
        ' slot.
        AQSearchStr = " "

        ' iCr is a String used as a counter. Each + 1 converts it to a number and back, so verses
        ' are numbered 1, 2, 3 in output order, not by VerseID.
        iCr = 0

        ' OleDb parameters are positional, so the lower bound must be added before the upper one.
        ' Both bounds are inclusive.
        Sql = "SELECT VerseID, Verse, VersePY FROM CUVPY WHERE VerseID>=?" + " AND VerseID <= ?" + " ORDER BY VerseID"
        myCom3 = New OleDb.OleDbCommand(Sql)
        ' Val reads only the leading number, so "12abc" gives 12 and text with no leading number
        ' gives 0.
        myCom3.Parameters.AddWithValue("?", Val(minVerseID))
        myCom3.Parameters.AddWithValue("?", Val(maxVerseID))
        myConnection = New OleDb.OleDbConnection(DBTier.connectionString)

        Dim strScriptA As String
        Dim strScriptHeadB As String, strPyls As String
        Dim strScriptP As String
        Dim strScriptQa As String
        Dim strScriptBb As String
        Dim strScriptE As String, strScriptF As String
        Dim strPresa As String, strPreb As String
        Dim strPreC As String, StrLine As String

        Dim strScriptGc As String

        ' These fragments are joined into cells: StrLine + tone + strWord + syllable + strPreb
        ' gives one cell with the tone image above the syllable. The img source is relative, so
        ' the .gif files are looked up in the page's own folder.
        strScriptA = "<html>"
        strScriptHeadB = "<head>"
        strScriptP = "<meta http-equiv=Content-Type content=text/html; charset=UTF-8>"

        strScriptQa = "<table border='0' cellspacing='3' cellpadding='0'><tr align=center class='py'>"
        strPreC = "<td width='30' halign='center' valign='center'><div align='center'><font size=2 font color='sienna'>" '波斯淺土色
        strPyls = "<br></font></div></td>"
        StrLine = "<td><font size=3 face=""Tahoma""><img src='"
        strWord = ".gif'><br>"
        strPreb = "</font></td>"
        strScriptBb = "</tr>"
        strScriptGc = "</table>"

        strScriptE = "</head>"
        strScriptF = "</html>"

        ' Characters per output row. A verse's first row holds the number cell plus 25 characters;
        ' each later row holds a blank cell plus up to 26.
        CountVerseOnePs = 26

        txtFilename = tempPathString + "selrorex.net"
        ' Releases file number 1 in case an earlier page left it open. Output mode then recreates
        ' the file, so each call replaces the previous page.
        FileClose(1)
        FileOpen(1, txtFilename, OpenMode.Output)
        myConnection.Open()
        myCom3.Connection = myConnection
        ResultDataReader = myCom3.ExecuteReader(CommandBehavior.SingleResult)

        ' Every verse's tables are written straight after these head lines. The closing head and
        ' html tags come only after the last verse.
        PrintLine(1, strScriptA)
        PrintLine(1, strScriptHeadB)
        PrintLine(1, strScriptP)

        While ResultDataReader.Read
            '把迴路內的執行結果輸出在網頁上
            iCrMx = 0
            iCrMxB = 0
            ' Column 2 is VersePY. CrMx holds the space positions, with CrMx(0) = 0, and AQMi(k)
            ' is the text between space k-1 and space k, so a syllable is taken only when a space
            ' follows it. Example: "ni3 hao3 " gives CrMx 0, 4, 9, 0 and AQMi(1) "ni3", AQMi(2)
            ' "hao3". A null column makes GetString fail and ends the page through the handler.
            strAPC = ResultDataReader.GetString(2)
            ' Shrinking both arrays back to one element drops the previous verse's positions and
            ' syllables.
            ReDim Preserve CrMx(0)
            CrMx(0) = 0
            ReDim Preserve AQMi(0)
            AQMi(0) = ""
            iCrMx = iCrMx + 1
            ReDim Preserve CrMx(iCrMx)
            CrMx(iCrMx) = InStr(1, strAPC, AQSearchStr, CompareMethod.Text)
            If CrMx(iCrMx) > 0 Then
                ReDim Preserve AQMi(iCrMx)
                AQMi(iCrMx) = Mid$(strAPC, (CrMx(iCrMx - 1) + 1), (CrMx(iCrMx) - CrMx(iCrMx - 1)) - 1)
            End If
            While CrMx(iCrMx) > 0
                iCrMx = iCrMx + 1
                ReDim Preserve CrMx(iCrMx)
                CrMx(iCrMx) = InStr((CrMx(iCrMx - 1) + 1), strAPC, AQSearchStr, CompareMethod.Text)
                If CrMx(iCrMx) > 0 Then
                    ReDim Preserve AQMi(iCrMx)
                    AQMi(iCrMx) = Mid$(strAPC, (CrMx(iCrMx - 1) + 1), (CrMx(iCrMx) - CrMx(iCrMx - 1)) - 1)

                    If AQMi(iCrMx) <> "" Then iCrMxB = iCrMxB + 1
                End If

            End While

            ' Column 1 is the Chinese verse. sMx(n) becomes its n-th character, so character n and
            ' AQMi(n) describe the same position.
            strCU = ResultDataReader.GetString(1)
            ReDim Preserve CrOnMx(0)
            CrOnMx(0) = 0
            ReDim Preserve sMx(0)
            sMx(0) = ""
            iLen = Len(strCU)
            For iI = 1 To iLen
                ReDim Preserve sMx(iI)
                sMx(iI) = strCU(iI - 1)
            Next
            ' When a 、 in the verse has a syllable slot holding neither "," nor ".", a "," is
            ' inserted there and the later syllables shift one slot right to keep positions
            ' aligned. Example: slots a1, b2, c3 with 、 as character 2 become a1, ",", b2, c3. If
            ' the verse has more characters than AQMi has slots, the index fails and the handler
            ' ends the page.
            Qj = "、"
            For iI = 1 To iLen
                If sMx(iI) = Qj Then
                    If AQMi(iI) = "," Then
                    ElseIf AQMi(iI) = "." Then

                    Else
                        iCrMx = iCrMx + 1
                        ReDim Preserve AQMi(UBound(AQMi) + 1)
                        iCrMxB = iCrMx
                        For i = UBound(AQMi) To iI + 1 Step -1
                            AQMi(i) = AQMi(i - 1)
                        Next i
                        iCrMx = iCrMx - 1
                        AQMi(iI) = ","
                    End If
                End If
            Next iI
            ' UBound counts all slots, including insertions. Each of the three passes below drops
            ' one trailing slot that is empty or a line feed, always testing the current last slot
            ' rather than i.
            iCrMxB = UBound(AQMi)

            For i = iCrMxB To iCrMxB - 2 Step -1
                If AQMi(iCrMxB) = "" Or AQMi(iCrMxB) = Chr(10) Then iCrMxB = iCrMxB - 1
            Next
            ' Finds the first bracket or stop mark whose syllable slot lacks the matching ASCII
            ' mark: 〔 needs "(", 〕 needs ")", and 、 。 ‧ need "," or ".". At most one OnMx entry is
            ' added per verse, holding the number this verse is about to get. iCrOnMx is not reset
            ' between verses, so entries build up across the page.
            For i1 = 1 To iLen
                If sMx(i1) = "〔" Then
                    strQ = "("
                    strGoodInS = InStr(1, AQMi(i1), strQ, CompareMethod.Text)
                    If strGoodInS = 0 Then
                        iCrOnMx = iCrOnMx + 1
                        ReDim Preserve OnMx(iCrOnMx)
                        OnMx(iCrOnMx) = iCr + 1
                        Exit For

                    End If
                ElseIf sMx(i1) = "〕" Then
                    strQ = ")"
                    strGoodInY = InStr(1, AQMi(i1), strQ, CompareMethod.Text)
                    If strGoodInY = 0 Then
                        iCrOnMx = iCrOnMx + 1
                        ReDim Preserve OnMx(iCrOnMx)
                        OnMx(iCrOnMx) = iCr + 1
                        Exit For
                    End If
                ElseIf sMx(i1) = "、" Then
                    strQ = ","
                    strGoodInX = InStr(1, AQMi(i1), strQ, CompareMethod.Text)
                    strQ = "."
                    strGoodInYc = InStr(1, AQMi(i1), strQ, CompareMethod.Text)
                    If strGoodInX = 0 And strGoodInYc = 0 Then
                        iCrOnMx = iCrOnMx + 1
                        ReDim Preserve OnMx(iCrOnMx)
                        OnMx(iCrOnMx) = iCr + 1
                        Exit For
                    End If
                ElseIf sMx(i1) = "。" Then
                    strQ = ","
                    strGoodInX = InStr(1, AQMi(i1), strQ, CompareMethod.Text)
                    strQ = "."
                    strGoodInYc = InStr(1, AQMi(i1), strQ, CompareMethod.Text)
                    If strGoodInX = 0 And strGoodInYc = 0 Then
                        iCrOnMx = iCrOnMx + 1
                        ReDim Preserve OnMx(iCrOnMx)
                        OnMx(iCrOnMx) = iCr + 1
                        Exit For
                    End If
                ElseIf sMx(i1) = "‧" Then
                    strQ = ","
                    strGoodInX = InStr(1, AQMi(i1), strQ, CompareMethod.Text)
                    strQ = "."
                    strGoodInYc = InStr(1, AQMi(i1), strQ, CompareMethod.Text)
                    If strGoodInX = 0 And strGoodInYc = 0 Then
                        iCrOnMx = iCrOnMx + 1
                        ReDim Preserve OnMx(iCrOnMx)
                        OnMx(iCrOnMx) = iCr + 1
                        Exit For
                    End If
                End If
            Next i1
            ' Appends syllables one at a time to strPre and measures it in 9-point Tahoma on the
            ' form's surface. At the first width over 744 pixels, i steps back to the last
            ' syllable that fit. A Graphics object is created and disposed for each syllable.
            strPre = ""
            For i = 1 To iCrMxB
                strPre = strPre + AQMi(i) + " "
                Dim g As Graphics
                Dim f As Font
                Dim size As SizeF
                g = Me.CreateGraphics
                f = New Font("Tahoma", 9)
                size = g.MeasureString(strPre, f)
                f.Dispose()

                If size.Width > 744 Then
                    i = i - 1
                    g.Dispose()
                    Exit For
                End If
                g.Dispose()
            Next i
            ' Opens the verse's first table and row; its first cell carries the verse number.
            PrintLine(1, strScriptQa)

            iCr = iCr + 1
            strPresa = strPreC + CStr(iCr) + strPyls
            PrintLine(1, strPresa)
            ' TarCrS counts the full 26-character chunks. Example: 60 characters give TarCrS 2 and
            ' rows 1-25, 26-51 and 52-60; 30 characters give TarCrS 1 and rows 1-25 and 26-30.
            TarCrS = Int(iLen / CountVerseOnePs)
            If iLen < CountVerseOnePs Then
                For iI = 1 To iLen
                    ' Ai stores the Asc code as text, and the comparison with 97 turns it back
                    ' into a number. Together the two tests reduce to a code of 97 or more, which
                    ' admits lowercase letters but not "," or ".". An empty slot makes Asc fail,
                    ' ending the page through the handler.
                    Ai = Asc(Mid(AQMi(iI), 1, 1))
                    If Ai >= 97 Or Ai >= 122 Then

                        ReDim Preserve ArrAccword(iI)
                        ' A trailing digit is the tone: it names the image and is cut from the
                        ' shown syllable, so "hao3" becomes 3.gif above "hao". Without a digit,
                        ' 5.gif is used and the syllable is shown whole.
                        ArrAccword(iI) = Mid$(AQMi(iI), Len(AQMi(iI)), 1)
                        If IsNumeric(ArrAccword(iI)) Then
                            strPresa = StrLine + ArrAccword(iI) + strWord
                            PrintLine(1, strPresa)

                        Else

                            strPresa = StrLine + "5" + strWord
                            PrintLine(1, strPresa)
                        End If
                        If IsNumeric(ArrAccword(iI)) Then
                            AQMi(iI) = Mid$(AQMi(iI), 1, Len(AQMi(iI)) - 1)

                            strPresa = AQMi(iI) + strPreb
                            PrintLine(1, strPresa)

                        Else
                            strPresa = AQMi(iI) + strPreb

                            PrintLine(1, strPresa)
                        End If
                    Else

                        ' Slots that are not letters get 5.gif and their text unchanged.
                        strPresa = StrLine + "5" + strWord
                        PrintLine(1, strPresa)

                        strPresa = AQMi(iI) + strPreb

                        PrintLine(1, strPresa)
                    End If

                Next

                strPresa = strScriptBb
                PrintLine(1, strPresa)
            Else

                ' The first row stops at 25 cells so that, together with the number cell, it holds
                ' 26.
                For iI = 1 To CountVerseOnePs - 1

                    Ai = Asc(Mid(AQMi(iI), 1, 1))
                    If Ai >= 97 Or Ai >= 122 Then

                        ReDim Preserve ArrAccword(iI)
                        ArrAccword(iI) = Mid$(AQMi(iI), Len(AQMi(iI)), 1)
                        If IsNumeric(ArrAccword(iI)) Then
                            strPresa = StrLine + ArrAccword(iI) + strWord
                            PrintLine(1, strPresa)

                        Else
                            strPresa = StrLine + "5" + strWord
                            PrintLine(1, strPresa)
                        End If

                        If IsNumeric(ArrAccword(iI)) Then
                            AQMi(iI) = Mid$(AQMi(iI), 1, Len(AQMi(iI)) - 1)

                            strPresa = AQMi(iI) + strPreb

                            PrintLine(1, strPresa)

                        Else
                            strPresa = AQMi(iI) + strPreb

                            PrintLine(1, strPresa)
                        End If
                    Else
                        strPresa = StrLine + "5" + strWord
                        PrintLine(1, strPresa)

                        strPresa = AQMi(iI) + strPreb

                        PrintLine(1, strPresa)
                    End If
                Next
                strPresa = strScriptBb
                PrintLine(1, strPresa)

                ' The first row's table is closed; each further row is a table of its own.
                PrintLine(1, strScriptGc)
                ' Each full chunk after the first becomes its own table of 26 cells. The blank
                ' label cell keeps the number column empty.
                If TarCrS > 1 Then
                    For iTar = 1 To TarCrS - 1
                        PrintLine(1, strScriptQa)
                        PrintLine(1, strPreC + strPyls)
                        For iI = CountVerseOnePs * iTar To CountVerseOnePs * (iTar + 1) - 1

                            Ai = Asc(Mid(AQMi(iI), 1, 1))
                            If Ai >= 97 Or Ai >= 122 Then

                                ReDim Preserve ArrAccword(iI)
                                ArrAccword(iI) = Mid$(AQMi(iI), Len(AQMi(iI)), 1)
                                If IsNumeric(ArrAccword(iI)) Then
                                    strPresa = StrLine + ArrAccword(iI) + strWord
                                    PrintLine(1, strPresa)

                                Else
                                    strPresa = StrLine + "5" + strWord
                                    PrintLine(1, strPresa)

                                End If

                                If IsNumeric(ArrAccword(iI)) Then
                                    AQMi(iI) = Mid$(AQMi(iI), 1, Len(AQMi(iI)) - 1)
                                    strPresa = AQMi(iI) + strPreb
                                    PrintLine(1, strPresa)

                                Else
                                    strPresa = AQMi(iI) + strPreb

                                    PrintLine(1, strPresa)
                                End If
                            Else
                                strPresa = StrLine + "5" + strWord
                                PrintLine(1, strPresa)

                                strPresa = AQMi(iI) + strPreb

                                PrintLine(1, strPresa)
                            End If

                        Next

                        strPresa = strScriptBb
                        PrintLine(1, strPresa)
                        PrintLine(1, strScriptGc)

                    Next
                    ' The remainder, from 26 × TarCrS to the last character, goes into a final
                    ' table that is closed after the branches.
                    PrintLine(1, strScriptQa)
                    strPresa = strPreC + strPyls
                    PrintLine(1, strPresa)
                    For iI = CountVerseOnePs * TarCrS To iLen

                        Ai = Asc(Mid(AQMi(iI), 1, 1))
                        If Ai >= 97 Or Ai >= 122 Then

                            ReDim Preserve ArrAccword(iI)
                            ArrAccword(iI) = Mid$(AQMi(iI), Len(AQMi(iI)), 1)
                            If IsNumeric(ArrAccword(iI)) Then
                                strPresa = StrLine + ArrAccword(iI) + strWord
                                PrintLine(1, strPresa)

                            Else

                                strPresa = StrLine + "5" + strWord
                                PrintLine(1, strPresa)

                            End If

                            If IsNumeric(ArrAccword(iI)) Then
                                AQMi(iI) = Mid$(AQMi(iI), 1, Len(AQMi(iI)) - 1)
                                strPresa = AQMi(iI) + strPreb
                                PrintLine(1, strPresa)

                            Else
                                strPresa = AQMi(iI) + strPreb

                                PrintLine(1, strPresa)
                            End If
                        Else

                            strPresa = StrLine + "5" + strWord
                            PrintLine(1, strPresa)

                            strPresa = AQMi(iI) + strPreb

                            PrintLine(1, strPresa)
                        End If

                    Next
                    strPresa = strScriptBb
                    PrintLine(1, strPresa)

                Else

                    ' With exactly one full chunk, this second table takes characters 26 to the
                    ' end, which is again 26 × TarCrS onward.
                    PrintLine(1, strScriptQa)
                    strPresa = strPreC + strPyls
                    PrintLine(1, strPresa)

                    For iI = CountVerseOnePs To iLen

                        Ai = Asc(Mid(AQMi(iI), 1, 1))
                        If Ai >= 97 Or Ai >= 122 Then

                            ReDim Preserve ArrAccword(iI)
                            ArrAccword(iI) = Mid$(AQMi(iI), Len(AQMi(iI)), 1)
                            If IsNumeric(ArrAccword(iI)) Then
                                strPresa = StrLine + ArrAccword(iI) + strWord
                                PrintLine(1, strPresa)

                            Else

                                strPresa = StrLine + "5" + strWord
                                PrintLine(1, strPresa)

                            End If

                            If IsNumeric(ArrAccword(iI)) Then
                                AQMi(iI) = Mid$(AQMi(iI), 1, Len(AQMi(iI)) - 1)
                                strPresa = AQMi(iI) + strPreb
                                PrintLine(1, strPresa)

                            Else
                                strPresa = AQMi(iI) + strPreb

                                PrintLine(1, strPresa)
                            End If
                        Else

                            strPresa = StrLine + "5" + strWord
                            PrintLine(1, strPresa)

                            strPresa = AQMi(iI) + strPreb

                            PrintLine(1, strPresa)
                        End If

                    Next
                    strPresa = strScriptBb
                    PrintLine(1, strPresa)

                End If

            End If

            PrintLine(1, strScriptBb)

            ' Closes the verse's last open table, so each verse's markup ends before the next
            ' verse starts.
            PrintLine(1, strScriptGc)

        End While

        ' Head and html are closed once, after the last verse.
        PrintLine(1, strScriptE)

        PrintLine(1, strScriptF)

        FileClose(1)

        myConnection.Close()
        ' New Uri needs an absolute path. A relative tempPathString throws here, the handler runs,
        ' and the browser keeps its old page.
        WebBrowser1.Url = New Uri(txtFilename)
        ' Stops the normal path from falling into the handler below.
        Exit Sub
PageFailed:
        ' Closing file number 1 here frees it for the next call even after a partial write.
        FileClose(1)
        myConnection.Close()
        MsgBox(Err.Description)

    End Sub

End Class
