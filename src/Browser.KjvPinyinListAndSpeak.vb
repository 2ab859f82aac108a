' Fills the three-column list view lvwKJVCUVpy with a verse label, KJV text and PinYin text for a
' range of CUVPY rows, wrapping each text into display lines by measured pixel width. It also
' starts text-to-speech from the speak button and maps the running Windows platform and version
' numbers to a name. showKJV_PY reads DBTier.connectionString and DBTier.cfontSimpFlag and writes
' through the ListViewMakeColumnHeaders and ListViewMakeRow helpers. The speak handler relies on
' DBTier.strBookNr and DBTier.strChapterNr holding the current selection, with the chapter in
' padded three-digit form. It sets DBTier.versePlay before asking speakVerses for the first verse.
Partial Public Class Browser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both bounds are inclusive and are sent as VarChar values, and rows are processed in VerseID
    ''' order.
    ''' </summary>
    Private Sub showKJV_PY(ByVal minVerseID As String, ByVal maxVerseID As String)
        Dim t As Integer
        Dim r As Integer
        Dim mySplit As Integer
        Dim conn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim dbReader As OleDb.OleDbDataReader
        Dim gintLastLine_Num As Integer
        Dim d As Integer
        Dim parm As New OleDb.OleDbParameter
        Dim parmVerseID As New OleDb.OleDbParameter

        Dim counter As Integer
        Dim strVNbr As String
        Dim strQuery As String
        Dim strV As String
        Dim myArray() As String
        Dim strNbr As String
        Dim myArrayPY() As String
        Dim strRemainderV As String

        strV = " "
        gintLastLine_Num = 0
        r = 0
        ReDim myArray(0)
        myArray(0) = ""
        ReDim myArrayPY(0)
        myArrayPY(0) = ""

        ' GetString below reads by column position, so this column order matters: 1 Verse, 2
        ' VerseS, 3 VersePY, 4 KJV.
        strQuery = "SELECT VerseID, Verse, VerseS, VersePY, KJV FROM CUVPY WHERE VerseID>=? AND VerseID <= ? ORDER BY VerseID"

        cmd = New OleDb.OleDbCommand(strQuery)
        ' OLE DB binds ? placeholders by position, not by ParameterName, so the minimum must be
        ' added before the maximum.
        With parm
            .ParameterName = "minVerseID"
            .OleDbType = OleDb.OleDbType.VarChar
            .Value = minVerseID
        End With
        cmd.Parameters.Add(parm)
        With parmVerseID
            .ParameterName = "maxVerseID"
            .OleDbType = OleDb.OleDbType.VarChar
            .Value = maxVerseID
        End With
        cmd.Parameters.Add(parmVerseID)
        conn = New OleDb.OleDbConnection(DBTier.connectionString)
        conn.Open()
        cmd.Connection = conn
        dbReader = cmd.ExecuteReader(CommandBehavior.SingleResult)

        lvwKJVCUVpy.Items.Clear()

        lvwKJVCUVpy.LabelWrap = True
        lvwKJVCUVpy.FullRowSelect = True

        ' Each row added below fills these columns in order: verse label, KJV line, PinYin line.
        ListViewMakeColumnHeaders(lvwKJVCUVpy, "Verse", 50, HorizontalAlignment.Center, "KJV", 375, _
                HorizontalAlignment.Left, "PinYin", 375, HorizontalAlignment.Left)

        While dbReader.Read
            t = 0
            counter = 0
            d = 0
            r = 0

            ' This is a running count of rows read, starting at 1, and it becomes the verse label
            ' instead of the VerseID; a range that starts mid-chapter is still labelled from 1.
            gintLastLine_Num = gintLastLine_Num + 1

            Dim CNbrRR As String
            ' A cfontSimpFlag of 0 picks the Verse column; any other value picks VerseS.
            If DBTier.cfontSimpFlag = 0 Then
                CNbrRR = dbReader.GetString(1)
            Else
                CNbrRR = dbReader.GetString(2)
            End If

            Dim PYCaption As String
            PYCaption = dbReader.GetString(3)

            Dim KJVCaption As String
            KJVCaption = dbReader.GetString(4)

            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            strV = " "
            ' Greedy wrap of the PinYin text: mySplit steps from space to space and strNbr is
            ' everything before the current space. When that prefix measures wider than 320 pixels
            ' in Arial 9.75, it is stored as one line, including the word that crossed the limit.
            ' The text is then cut to what follows that space, and mySplit is reset to 0 so the
            ' next search restarts at position 1. Text with no space skips the loop and stays one
            ' line.
            mySplit = InStr(1, PYCaption, strV, CompareMethod.Text)
            strNbr = ""
            Do While mySplit > 0
                If mySplit > 0 Then strNbr = Mid$(PYCaption, 1, mySplit - 1)

                Dim g As SizeF = New SizeF
                ' A form Graphics and a font are created for every measured prefix and disposed at
                ' the end of the same pass.
                Dim h As Graphics = Me.CreateGraphics
                Dim f As Font = New Font("Arial", 9.75)
                g = h.MeasureString(strNbr, f)

                If g.Width > 320 Then
                    t = t + 1
                    r = 1
                    strVNbr = "   " & CStr(gintLastLine_Num)
                    If t = 1 Then
                        ' ReDim Preserve to exactly counter sizes the array to this row's pieces;
                        ' because counter restarts at 0 for each row, the first write also shrinks
                        ' whatever the previous row left to one element.
                        ReDim Preserve myArray(counter)
                        myArray(counter) = strNbr
                        counter = counter + 1
                    Else
                        ReDim Preserve myArray(counter)
                        myArray(counter) = strNbr
                        counter = counter + 1
                    End If
                    ' Starting at mySplit + 1 drops the space itself; for example, mySplit 7 in a
                    ' 20-character text keeps characters 8 to 20.
                    strRemainderV = Mid(PYCaption, mySplit + 1, Len(PYCaption) - mySplit)
                    PYCaption = strRemainderV
                    mySplit = 0
                End If

                h.Dispose()
                f.Dispose()
                mySplit = InStr(mySplit + 1, PYCaption, strV, CompareMethod.Text)
            Loop

            ' The text left after the last cut, or the whole text if nothing was cut, becomes the
            ' final PinYin line; both branches store it the same way.
            If r = 1 Then
                ReDim Preserve myArray(counter)
                myArray(counter) = PYCaption
                counter = counter + 1
            Else
                strVNbr = "   " & CStr(gintLastLine_Num)

                ReDim Preserve myArray(counter)
                myArray(counter) = PYCaption
                counter = counter + 1
            End If

            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            strV = " "
            ' This is the same wrapping for the KJV text, collecting lines in myArrayPY with d as
            ' its count, while myArray keeps the PinYin lines.
            mySplit = InStr(1, KJVCaption, strV, CompareMethod.Text)
            strNbr = ""
            Do While mySplit > 0
                If mySplit > 0 Then strNbr = Mid$(KJVCaption, 1, mySplit - 1)

                Dim g As SizeF = New SizeF
                Dim h As Graphics = Me.CreateGraphics
                Dim f As Font = New Font("Arial", 9.75)
                g = h.MeasureString(strNbr, f)

                If g.Width > 320 Then
                    t = t + 1
                    r = 1
                    strVNbr = "   " & CStr(gintLastLine_Num)
                    If t = 1 Then
                        ReDim Preserve myArrayPY(d)
                        myArrayPY(d) = strNbr
                        d = d + 1
                    Else
                        ReDim Preserve myArrayPY(d)
                        myArrayPY(d) = strNbr
                        d = d + 1
                    End If
                    strRemainderV = Mid(KJVCaption, mySplit + 1, Len(KJVCaption) - mySplit)
                    KJVCaption = strRemainderV
                    mySplit = 0
                End If

                h.Dispose()
                f.Dispose()
                mySplit = InStr(mySplit + 1, KJVCaption, strV, CompareMethod.Text)
            Loop

            If r = 1 Then
                ReDim Preserve myArrayPY(d)
                myArrayPY(d) = KJVCaption
                d = d + 1
            Else
                strVNbr = "   " & CStr(gintLastLine_Num)

                ReDim Preserve myArrayPY(d)
                myArrayPY(d) = KJVCaption
                d = d + 1
            End If
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++

            Dim z2 As Integer

            d = d - 1
            counter = counter - 1

            If d >= counter Then
                For z2 = 0 To counter
                    If z2 = 0 Then
                        ' Only a verse's first row carries the label; continuation rows leave the
                        ' Verse cell empty.
                        strVNbr = "   " & CStr(gintLastLine_Num)
                        ListViewMakeRow(lvwKJVCUVpy, strVNbr, myArrayPY(z2), myArray(z2))
                    Else
                        ListViewMakeRow(lvwKJVCUVpy, "", myArrayPY(z2), myArray(z2))
                    End If
                Next
                ' When KJV needs more lines, the extra rows carry KJV text with an empty PinYin
                ' cell.
                For z2 = counter + 1 To d
                    ListViewMakeRow(lvwKJVCUVpy, "", myArrayPY(z2), "")
                Next
            Else
                For z2 = 0 To d
                    If z2 = 0 Then
                        strVNbr = "   " & CStr(gintLastLine_Num)
                        ListViewMakeRow(lvwKJVCUVpy, strVNbr, myArrayPY(z2), myArray(z2))
                    Else
                        ListViewMakeRow(lvwKJVCUVpy, "", myArrayPY(z2), myArray(z2))
                    End If
                Next

                ' When PinYin needs more lines, the extra rows carry PinYin text with an empty KJV
                ' cell.
                For z2 = d + 1 To counter
                    ListViewMakeRow(lvwKJVCUVpy, "", "", myArray(z2))
                Next
            End If

        End While
        conn.Close()

    End Sub

    Private Sub btnSpeak_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpeak.Click

        ' speakVerses is closed before the chapter check, so a click on any other chapter still
        ' closes it.
        speakVerses.Close()

        ' The chapter must be in the padded form DBTier builds, so "001" matches but "1" would
        ' not.
        If DBTier.strBookNr = "1" And DBTier.strChapterNr = "001" Then
            speakVerses.Show()
            ' This is set before getVerse(1) so that the call sees the start state.
            DBTier.versePlay = 1

            speakVerses.Show()
            speakVerses.getVerse(1)
        Else
            MsgBox("Only 1 chapter of TTS available for FREE edition!")
        End If

    End Sub


    ''' <summary>
    ''' Win32Windows is mapped by minor version and Win32NT by major, then minor, version, with any
    ''' major 6 named Vista. Unlisted Win32Windows minors and NT majors give "Unknown". A Win32NT
    ''' major 5 with minor above 2, or an unlisted platform, returns the empty string.
    ''' </summary>
    Friend Function GetOSVersion() As String

        Dim ver As String = ""
        Select Case Environment.OSVersion.Platform

            Case PlatformID.Win32Windows
                Select Case Environment.OSVersion.Version.Minor
                    Case 0 : ver = "Windows 95"
                    Case 10
                        Select Case Environment.OSVersion.Version.Revision.ToString
                            Case "2222A" : ver = "Windows 98 Second Edition"
                            Case Else : ver = "Windows 98"
                        End Select
                    Case 90 : ver = "Windows ME"
                    Case Else : ver = "Unknown"
                End Select

            Case PlatformID.Win32NT

                Select Case Environment.OSVersion.Version.Major
                    Case 3 : ver = "Windows NT 3.51"
                    Case 4 : ver = "Windows NT 4.0"
                    Case 5
                        Select Case Environment.OSVersion.Version.Minor
                            Case 0 : ver = "Windows 2000"
                            Case 1 : ver = "Windows XP"
                            Case 2 : ver = "Windows 2003"
                        End Select
                    Case 6
                        ver = "Windows Vista"

                    Case Else
                        ver = "Unknown"
                End Select

            Case PlatformID.Win32S
                ver = "Windows 3.1"
            Case PlatformID.WinCE
                ver = "Windows CE"
        End Select

        Return ver

    End Function

End Class
