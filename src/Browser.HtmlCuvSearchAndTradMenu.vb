' Draws Chinese verse pages, sends display toggles and search input onward, and fills the toolbar
' with traditional-Chinese labels, all on the Browser form. Display choices live in shared DBTier
' flags: tsbOnOffCW_Click flips cwOnOffFlag, btnCFont_Click flips cfontSimpFlag, and showHtmSelect
' reads KJVOnOffFlag, CUVOnOffFlag, PaPYOnOffFlag, pyOnOffFlag and cwOnOffFlag to pick the routine
' that renders the range inVerseIDmin to inVerseIDmax. showHtmNOpy reads that range from the CUVPY
' table, writes an HTML file under tempPathString and points WebBrowser1 at it. The search
' handlers copy both text boxes into DBTier.seekVerse and seekVersePY, then show foundList.
Imports System.Text
Imports System.Data.OleDb
Imports SpeechLib
Partial Public Class Browser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets the Handles clauses below, such as tsbOnOffCW_Click, txtCW_KeyPress and
    ''' btnCFont_Click, bind to these controls.
    ''' </summary>
    Friend WithEvents tsbSingAlong As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbManage As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbFirst As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtCW As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents TSButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tsbSeekVerses As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtPY As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tsbManageBM As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbUpgrade As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbContactUs As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbOnOffCW As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCFont As System.Windows.Forms.Button

    ''' <summary>
    ''' Renders, as one HTML page, the verses whose numeric VerseID lies between minVerseID and
    ''' maxVerseID inclusive, in ascending order. Each row gets a count cell and a verse cell, and
    ''' only the text in column 1 is written.
    ''' </summary>
    Private Sub showHtmNOpy(ByVal minVerseID As String, ByVal maxVerseID As String)
        Dim connection As OleDbConnection
        Dim verseText As String
        Dim command As OleDbCommand
        Dim dataReader As OleDbDataReader
        Dim IDE, ll As Integer
        Dim minParam As New OleDbParameter
        Dim maxParam As New OleDbParameter
        Dim shtmFileName, head0, head1, head2, head3, head4, tbl0, tbl, sbt0, sbt1, bsor2, tbl_ty, tbl_tr As String
        Dim p1, p2 As String
        Dim tdc0, strdW0, strdW1 As String
        Dim bkn As UInteger
        Dim verseBytes() As Byte
        Dim charRefs As String
        Dim enc As Encoding = System.Text.Encoding.Unicode
        ' A failing statement ends the page: the file and the connection are closed, the error is
        ' shown and the browser keeps the page it had.
        On Error GoTo PageFailed
        charRefs = ""
        Dim vcount As Integer = 0
        ' A cfontSimpFlag of 0 reads the Verse column and any other value reads the VerseS column.
        ' btnCFont_Click toggles the flag between 0 and 1.
        If DBTier.cfontSimpFlag = 0 Then
            strdW0 = "SELECT VerseID, Verse, VersePY FROM CUVPY WHERE VerseID>=?" & _
        " AND VerseID <= ? ORDER BY VerseID"
        Else
            strdW0 = "SELECT VerseID, VerseS, VersePY FROM CUVPY WHERE VerseID>=?" & _
        " AND VerseID <= ? ORDER BY VerseID"
        End If
        command = New OleDbCommand(strdW0) 'read-only
        ' Val keeps only the leading number of each string, so a non-numeric ID becomes 0. The
        ' parameters fill the positional ? marks in the order they are added, min first and then
        ' max. If min ends up above max, no rows return.
        minParam.Value = Val(minVerseID)
        maxParam.Value = Val(maxVerseID)
        command.Parameters.Add(minParam)
        command.Parameters.Add(maxParam)
        connection = New OleDbConnection(DBTier.connectionString)
        head0 = "<html>"
        head1 = "<head>"
        head3 = "<meta http-equiv=Content-Type content=text/html; charset=UTF-8>"
        head4 = "</head>"
        head2 = "<body>"
        tbl0 = "<table width='100%' border='0'>"
        tbl_tr = "<tr>"
        tbl = "<td width='6%' valign='top'><div align='center'><font color='maroon'>"
        tbl_ty = ""
        tdc0 = "<td width='94%'>"
        strdW1 = "<font size=4 face='MingLiU'>"
        sbt0 = "</font>"
        sbt1 = "</tr>"
        bsor2 = "</table>"
        p1 = "</body>"
        p2 = "</html>"

        ' Every call overwrites the same file, selrorex.htm in tempPathString, because
        ' OpenMode.Output truncates it.
        shtmFileName = tempPathString & "selrorex.htm"
        'show html
        FileClose(1) : FileOpen(1, shtmFileName, OpenMode.Output)
        ' The file is opened before the connection, so if Open fails the handler still finds file
        ' 1 open and closes it.
        connection.Open()
        command.Connection = connection
        dataReader = command.ExecuteReader(CommandBehavior.SingleResult)

        'Output Content Section
        PrintLine(1, head0)
        PrintLine(1, head1)
        PrintLine(1, head3)
        PrintLine(1, head4)
        ' With no matching rows the loop never runs, and the page holds only the head tags
        ' followed by </table>, </body> and </html>.
        While dataReader.Read()
            charRefs = ""
            ' vcount counts rows in result order (1, 2, 3 …). It is not the stored verse number,
            ' and it restarts at 1 on every page.
            vcount = vcount + 1
            ' Column 1 is the Verse or VerseS text chosen in the SELECT.
            verseText = dataReader.GetString(1)
            ' Encoding.Unicode gives UTF-16 little-endian, two bytes per code unit, so the array
            ' holds Len(verseText) * 2 bytes. An empty verse gives the range 0 To -1, the loop is
            ' skipped and the cell stays empty. A NULL in the column makes GetString raise an
            ' error, which lands in PageFailed.
            verseBytes = enc.GetBytes(verseText)
            IDE = Len(verseText)
            ' A character outside the Basic Multilingual Plane arrives as two surrogate code units
            ' and is written as two separate references.
            For ll = 0 To (CInt(IDE) * 2 - 1) Step 2
                ' Rebuilds each UTF-16 code unit from its two little-endian bytes, high byte times
                ' 256 plus low byte, and writes it as a decimal HTML character reference. For
                ' example 中 is U+4E2D, stored as bytes 2D 4E, so 78 * 256 + 45 = 20013 gives
                ' "&#20013;".
                bkn = CUInt(verseBytes(ll + 1) * 256 + verseBytes(ll))
                charRefs = charRefs + "&#" + CStr(bkn) + ";"
            Next ll

            ' The escaped text replaces the raw verse, so the verse body in the file is pure ASCII
            ' whatever charset the page declares.
            verseText = charRefs
            PrintLine(1, head2)
            PrintLine(1, tbl0)
            PrintLine(1, tbl_tr)
            PrintLine(1, tbl)
            ' The count goes on its own line inside the maroon centred cell. tbl_ty is empty, so
            ' the next PrintLine writes a blank line.
            PrintLine(1, vcount)
            PrintLine(1, tbl_ty)
            PrintLine(1, tdc0)
            PrintLine(1, strdW1)
            PrintLine(1, verseText)
            PrintLine(1, sbt0)
            PrintLine(1, sbt1)

        End While
        PrintLine(1, bsor2)
        PrintLine(1, p1)
        PrintLine(1, p2)

        ' The file is closed before WebBrowser1.Url is set, so every line is on disk when the
        ' browser loads it. The shown page changes only after the whole loop has succeeded.
        FileClose(1)
        connection.Close()
        WebBrowser1.Url = New System.Uri(shtmFileName)
        Exit Sub
PageFailed:
        FileClose(1)
        connection.Close()
        MsgBox(Err.Description)
    End Sub


    ''' <summary>
    ''' Redraws only when pyOnOffFlag is 1. In that case it flips cwOnOffFlag: going from 1 to 0
    ''' draws pinyin alone through showHtmOnlyPY, and going from 0 to 1 draws through showHtm. With
    ''' any other pyOnOffFlag the list view is still hidden but nothing is redrawn.
    ''' </summary>
    Private Sub tsbOnOffCW_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbOnOffCW.Click
        lvwKJVCUVpy.Hide()
        If DBTier.pyOnOffFlag = 1 Then
            tsbOnOffPY.ToolTipText = "Hide PinYin"
            If DBTier.cwOnOffFlag = 1 Then
                DBTier.cwOnOffFlag = 0
                tsbOnOffCW.BackColor() = Color.DarkGray
                tsbOnOffCW.ToolTipText = "Show CUV & PinYin"
                showHtmOnlyPY(DBTier.inVerseIDmin, DBTier.inVerseIDmax)

            Else
                DBTier.cwOnOffFlag = 1
                tsbOnOffCW.BackColor() = Color.Pink
                tsbOnOffCW.ToolTipText = "Hide CUV"
                showHtm(DBTier.inVerseIDmin, DBTier.inVerseIDmax)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Picks the renderer for inVerseIDmin to inVerseIDmax, testing KJV first. With KJVOnOffFlag 1
    ''' the list view is shown, and then CUVOnOffFlag 0 selects showKJV (or showKJV_PY when
    ''' PaPYOnOffFlag is not 0), while any other CUVOnOffFlag selects showKJV_CUV. Otherwise the
    ''' list view is hidden: pyOnOffFlag 0 gives showHtmNOpy, else cwOnOffFlag 1 gives showHtm and
    ''' any other value gives showHtmOnlyPY. Example: KJV 0, py 1, cw 0 gives showHtmOnlyPY.
    ''' </summary>
    Private Sub showHtmSelect()
        If DBTier.KJVOnOffFlag = 1 Then
            Me.lvwKJVCUVpy.Show()
            If DBTier.CUVOnOffFlag = 0 Then
                If DBTier.PaPYOnOffFlag = 0 Then
                    showKJV(DBTier.inVerseIDmin, DBTier.inVerseIDmax)
                Else
                    showKJV_PY(DBTier.inVerseIDmin, DBTier.inVerseIDmax)
                End If
            Else
                showKJV_CUV(DBTier.inVerseIDmin, DBTier.inVerseIDmax)
            End If
        Else
            lvwKJVCUVpy.Hide()
            If DBTier.pyOnOffFlag = 0 Then
                showHtmNOpy(DBTier.inVerseIDmin, DBTier.inVerseIDmax)
            Else
                If DBTier.cwOnOffFlag = 1 Then
                    showHtm(DBTier.inVerseIDmin, DBTier.inVerseIDmax)
                Else
                    showHtmOnlyPY(DBTier.inVerseIDmin, DBTier.inVerseIDmax)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts only on the right button. The first block runs while lngchapID is still 0, so the
    ''' bookmark form first opens with chapter 0 and the current strVerseNr.
    ''' </summary>
    Private Sub WebBrowser1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Right Then
            Dim lngchapID As Integer
            Dim lngverseID As Integer
            BookMarks.txtChapID.Text = CStr(lngchapID)
            BookMarks.txtVerseID.Text = CInt(DBTier.strVerseNr)
            BookMarks.Show()


            ' lngverseID is 0 here, so the lookup reads gstrVerseID(1). The ID is split from the
            ' right: the last six digits are chapter then verse, three each, and whatever comes
            ' before them is the book. For "1001002" the book is "1", chapter "001" is stored back
            ' as "1", and verse "002" shows as 2 after CInt.
            Dim VerseIDStr As String
            VerseIDStr = DBTier.gstrVerseID(lngverseID + 1)
            DBTier.strBookNr = Mid(VerseIDStr, 1, Len(VerseIDStr) - 6)
            DBTier.strChapterNr = Mid(VerseIDStr, Len(DBTier.strBookNr) + 1, 3)
            lngchapID = CInt(DBTier.strChapterNr)
            DBTier.strChapterNr = CStr(lngchapID)
            DBTier.strVerseNr = Mid(VerseIDStr, Len(DBTier.strBookNr) + 4, 3)
            BookMarks.txtChapID.Text = CStr(lngchapID)
            BookMarks.txtVerseID.Text = CInt(DBTier.strVerseNr)
            BookMarks.Show()

        End If
    End Sub

    Private Sub txtCW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCW.KeyPress
        'sub: txtCW_KeyPress
        'purpose: collect user seeking  words in Verse
        ' Any key press closes the earlier result window. Only Enter starts a new search.
        foundList.Close()
        foundList.Dispose()
        DBTier.seekMatchFlag = 0
        If e.KeyChar = Chr(Keys.Return) Then
            ' With both boxes empty, Enter stops here. By then the earlier result window has
            ' already closed and seekMatchFlag has been reset to 0.
            If txtCW.Text = "" And txtPY.Text = "" Then
                Exit Sub
            End If

            ' The search text goes through the shared fields seekVerse and seekVersePY. These and
            ' the seekMatchFlag reset are set before foundList is shown.
            DBTier.seekVerse = txtCW.Text
            DBTier.seekVersePY = txtPY.Text
            foundList.Show()
        End If

    End Sub


    ''' <summary>
    ''' Takes the same steps as txtCW_KeyPress: Enter in either box sends the text of both boxes
    ''' together.
    ''' </summary>
    Private Sub txtPY_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPY.KeyPress
        'purpose: collect user seeking  words in Verse
        foundList.Close()
        foundList.Dispose()
        DBTier.seekMatchFlag = 0
        If e.KeyChar = Chr(Keys.Return) Then
            If txtCW.Text = "" And txtPY.Text = "" Then
                Exit Sub
            End If
            DBTier.seekVerse = txtCW.Text
            DBTier.seekVersePY = txtPY.Text
            foundList.Show()
        End If

    End Sub
    ''' <summary>
    ''' Works like the two key handlers but needs no Enter, and the seek button uses it. It always
    ''' closes the old result window and resets seekMatchFlag, then opens foundList unless both
    ''' boxes are empty.
    ''' </summary>
    Private Sub searchCW_PY()
        'purpose: collect user seeking  words in Verse
        foundList.Close()
        foundList.Dispose()
        DBTier.seekMatchFlag = 0
        If txtCW.Text = "" And txtPY.Text = "" Then
            Exit Sub
        End If
        DBTier.seekVerse = txtCW.Text
        DBTier.seekVersePY = txtPY.Text
        foundList.Show()

    End Sub
    Private Sub tsbSeekVerses_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSeekVerses.Click
        searchCW_PY()
    End Sub

    ''' <summary>
    ''' Toggles cfontSimpFlag between 0 and 1, labelling the button Simp when the flag becomes 0 and
    ''' Trad when it becomes 1. Any value other than 1 counts as 0 and becomes 1. The flag decides
    ''' which column showHtmNOpy reads.
    ''' </summary>
    Private Sub btnCFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCFont.Click
        If DBTier.cfontSimpFlag = 1 Then
            btnCFont.Text = "Simp"
            btnCFont.ForeColor = Color.DarkGoldenrod
            DBTier.cfontSimpFlag = 0
        Else
            btnCFont.Text = "Trad"
            btnCFont.ForeColor = Color.Crimson
            DBTier.cfontSimpFlag = 1
        End If
        ' With ChapterNr empty, only the flag and the label change. Otherwise the chapter text is
        ' copied into strChapterNr and selectButton is called with this button as the sender.
        If ChapterNr.Text = "" Then
            Exit Sub
        End If
        DBTier.strChapterNr = ChapterNr.Text
        selectButton(sender, e)
    End Sub

    ''' <summary>
    ''' Sets the toolbar, the book buttons and the window title to traditional-Chinese text. Each
    ''' TSButtonN gets book N's name and a tooltip of "N. " followed by that name. The blocks run
    ''' 58–66, 49–57, 40–48, 27–39, 14–26 and 1–13, and the order has no effect because each line
    ''' only sets a property.
    ''' </summary>
    Private Sub showTradMenu()
        'Manage Menu Bar
        tsbOnOffCW.Text = " 中 文 顯 示"
        tsbOnOffPY.Text = "拼 音 顯 示"
        tsbHelp.Text = "使 用 說 明"
        tsbManageBM.Text = "書 簽 管 理"
        tsbUpgrade.Text = "軟 件 更 新"
        tsbContactUs.Text = "聯 絡 我 們"
        tsbSingAlong.Text = "聖 詩 軟 件"
        tsbManage.Text = "網 站 管 理"

        ' btnCFont_Click later replaces this label with Simp or Trad. lblBook starts with the same
        ' name as TSButton1.
        btnCFont.Text = "简 体"
        Label2.Text = "第"
        lblBook.Text = "創 世 紀"
        TSButton58.Text = "希 伯 來 書"
        TSButton58.ToolTipText = ("58. 希 伯 來 書")
        TSButton59.Text = "雅 各 書"
        TSButton59.ToolTipText = ("59. 雅 各 書")
        TSButton60.Text = "彼 得 前 書"
        TSButton60.ToolTipText = ("60. 彼 得 前 書")
        TSButton61.Text = "彼 得 後 書"
        TSButton61.ToolTipText = ("61. 彼 得 後 書")
        TSButton62.Text = "約 翰 一 書"
        TSButton62.ToolTipText = ("62. 約 翰 一 書")
        TSButton63.Text = "約 翰 二 書"
        TSButton63.ToolTipText = ("63. 約 翰 二 書")
        TSButton64.Text = "約 翰 三 書"
        TSButton64.ToolTipText = ("64. 約 翰 三 書")
        TSButton65.Text = "猶 大 書"
        TSButton65.ToolTipText = ("65. 猶 大 書")
        TSButton66.Text = "啟 示 錄"
        TSButton66.ToolTipText = ("66. 啟 示 錄")

        TSButton49.Text = "以 弗 所 書"
        TSButton49.ToolTipText = "49. 以 弗 所 書"
        TSButton50.Text = "腓 立 比 書"
        TSButton50.ToolTipText = "50. 腓 立 比 書"
        TSButton51.Text = "歌 羅 西 書"
        TSButton51.ToolTipText = "51. 歌 羅 西 書"
        TSButton52.Text = "帖 撒 羅 尼 迦 前 書"
        TSButton52.ToolTipText = "52. 帖 撒 羅 尼 迦 前 書"
        TSButton53.Text = "帖 撒 羅 尼 迦 後 書"
        TSButton53.ToolTipText = "53. 帖 撒 羅 尼 迦 後 書"
        TSButton54.Text = "提 摩 太 前 書"
        TSButton54.ToolTipText = "54. 提 摩 太 前 書"
        TSButton55.Text = "提 摩 太 後 書"
        TSButton55.ToolTipText = "55. 提 摩 太 後 書"
        TSButton56.Text = "提 多 書"
        TSButton56.ToolTipText = "56. 提 多 書"
        TSButton57.Text = "腓 利 門 書"
        TSButton57.ToolTipText = "57. 腓 利 門 書"

        TSButton40.Text = "馬 太 福 音"
        TSButton40.ToolTipText = "40. 馬 太 福 音"
        TSButton41.Text = "馬 可 福 音"
        TSButton41.ToolTipText = "41. 馬 可 福 音"
        TSButton42.Text = "路 加 福 音"
        TSButton42.ToolTipText = "42. 路 加 福 音"
        TSButton43.Text = "約 翰 福 音"
        TSButton43.ToolTipText = "43. 約 翰 福 音"
        TSButton44.Text = "使 徒 行 傳"
        TSButton44.ToolTipText = "44. 使 徒 行 傳"
        TSButton45.Text = "羅 馬 書"
        TSButton45.ToolTipText = "45. 羅 馬 書"
        TSButton46.Text = "哥 林 多 前 書"
        TSButton46.ToolTipText = "46. 哥 林 多 前 書"
        TSButton47.Text = "哥 林 多 後 書"
        TSButton47.ToolTipText = "47. 哥 林 多 後 書"
        TSButton48.Text = "加 拉 太 書"
        TSButton48.ToolTipText = "48. 加 拉 太 書"

        TSButton27.Text = "但 以 理 書"
        TSButton27.ToolTipText = "27. 但 以 理 書"
        TSButton28.Text = "何 西 阿 書"
        TSButton28.ToolTipText = "28. 何 西 阿 書"
        TSButton29.Text = "約 珥 書"
        TSButton29.ToolTipText = "29. 約 珥 書"
        TSButton30.Text = "阿 摩 司 書"
        TSButton30.ToolTipText = "30. 阿 摩 司 書"
        TSButton31.Text = "俄 巴 底 亞 書"
        TSButton31.ToolTipText = "31. 俄 巴 底 亞 書"
        TSButton32.Text = "約 拿 書"
        TSButton32.ToolTipText = "32. 約 拿 書"
        TSButton33.Text = "彌 迦 書"
        TSButton33.ToolTipText = "33. 彌 迦 書"
        TSButton34.Text = "那 鴻 書"
        TSButton34.ToolTipText = "34. 那 鴻 書"
        TSButton35.Text = "哈 巴 谷 書"
        TSButton35.ToolTipText = "35. 哈 巴 谷 書"
        TSButton36.Text = "西 番 雅 書"
        TSButton36.ToolTipText = "36. 西 番 雅 書"
        TSButton37.Text = "哈 該 書"
        TSButton37.ToolTipText = "37. 哈 該 書"
        TSButton38.Text = "撒 迦 利 亞 書"
        TSButton38.ToolTipText = "38. 撒 迦 利 亞 書"
        TSButton39.Text = "瑪 拉 基 書"
        TSButton39.ToolTipText = "39. 瑪 拉 基 書"

        TSButton14.Text = "歷 代 志 下"
        TSButton14.ToolTipText = "14. 歷 代 志 下"
        TSButton15.Text = "以 斯 拉 記"
        TSButton15.ToolTipText = "15. 以 斯 拉 記"
        TSButton16.Text = "尼 希 米 記"
        TSButton16.ToolTipText = "16. 尼 希 米 記"
        TSButton17.Text = "以 斯 帖 記"
        TSButton17.ToolTipText = "17. 以 斯 帖 記"
        TSButton18.Text = "約 伯 記"
        TSButton18.ToolTipText = "18. 約 伯 記"
        TSButton19.Text = "詩 篇"
        TSButton19.ToolTipText = "19. 詩 篇"
        TSButton20.Text = "箴 言"
        TSButton20.ToolTipText = "20. 箴 言"
        TSButton21.Text = "傳 道 書"
        TSButton21.ToolTipText = "21. 傳 道 書"
        TSButton22.Text = "雅 歌"
        TSButton22.ToolTipText = "22. 雅 歌"
        TSButton23.Text = "以 賽 亞 書"
        TSButton23.ToolTipText = "23. 以 賽 亞 書"
        TSButton24.Text = "耶 利 米 書"
        TSButton24.ToolTipText = "24. 耶 利 米 書"
        TSButton25.Text = "耶 利 米 哀 歌"
        TSButton25.ToolTipText = "25. 耶 利 米 哀 歌"
        TSButton26.Text = "以 西 結 書"
        TSButton26.ToolTipText = "26. 以 西 結 書"

        TSButton1.Text = "創 世 紀"
        TSButton1.ToolTipText = "1. 創 世 紀"
        TSButton2.Text = "出 埃 及 記"
        TSButton2.ToolTipText = "2. 出 埃 及 記"
        TSButton3.Text = "利 未 記"
        TSButton3.ToolTipText = "3. 利 未 記"
        TSButton4.Text = "民 數 記"
        TSButton4.ToolTipText = "4. 民 數 記"
        TSButton5.Text = "申 命 記"
        TSButton5.ToolTipText = "5. 申 命 記"
        TSButton6.Text = "約 書 亞 記"
        TSButton6.ToolTipText = "6. 約 書 亞 記"
        TSButton7.Text = "士 師 記"
        TSButton7.ToolTipText = "7. 士 師 記"
        TSButton8.Text = "路 得 記"
        TSButton8.ToolTipText = "8. 路 得 記"
        TSButton9.Text = "撒 母 耳 記 上"
        TSButton9.ToolTipText = "9. 撒 母 耳 記 上"
        TSButton10.Text = "撒 母 耳 記 下"
        TSButton10.ToolTipText = "10. 撒 母 耳 記 下"
        TSButton11.Text = "列 王 記 上"
        TSButton11.ToolTipText = "11. 列 王 記 上"
        TSButton12.Text = "列 王 記 下"
        TSButton12.ToolTipText = "12. 列 王 記 下"
        TSButton13.Text = "歷 代 志 上"
        TSButton13.ToolTipText = "13. 歷 代 志 上"

        ' The chapter navigation buttons use the same text for their label and their tooltip.
        tsbFirst.Text = "首 章"
        tsbFirst.ToolTipText = "首 章"
        tsbPrevious.Text = "上一章"
        tsbPrevious.ToolTipText = "上一章"
        tsbNext.Text = "下一章"
        tsbNext.ToolTipText = "下一章"
        tsbLast.Text = "末 章"
        tsbLast.ToolTipText = "末 章"
        txtPY.ToolTipText = "1. 輸入中文或拼音"
        txtCW.ToolTipText = "2. 輸入中文或拼音"
        tsbSeekVerses.Text = "尋 找"
        Me.Text = "漢 語 拼 音 新 舊 約 聖 經 ( 和 合 本 )  -  專 用 版"
    End Sub


End Class
