' Sets simplified-Chinese captions on the form's toolbar, book buttons and title bar, sets the
' font-mode button caption, and fills lvwKJVCUVpy with verses read from the CUVPY table over OleDb
' for an inclusive VerseID range. showKJV and showKJV_CUV both read the range in VerseID order and
' wrap the KJV text at spaces by measuring its pixel width in Arial 9.75. showKJV_CUV also cuts
' the CUV text into fixed 23-character chunks and pads the shorter side with empty cells so the
' two columns line up per verse. The click handlers set shared flags (KJVOnOffFlag, CUVOnOffFlag,
' PaPYOnOffFlag, cwOnOffFlag, pyOnOffFlag) and reload from inVerseIDmin and inVerseIDmax, which
' must already hold the current range.
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Text

Partial Public Class Browser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Overwrites the captions with simplified-Chinese text. Each book button gets its name as Text
    ''' and "N. name" as its tooltip, where N matches the button's numeric suffix from 1 to 66. The
    ''' groups marked --2 to --6 set the buttons from the last books back to the first.
    ''' </summary>
    Private Sub showSimpMenu()
        '--Two Label texts--
        tsbOnOffCW.Text = " 中 文 显 示"
        tsbOnOffPY.Text = "拼 音 显 示"

        '--Menu Items--
        tsbHelp.Text = "使 用 说 明" 'Help
        tsbManageBM.Text = "书 签 管 理" 'Book Mark
        tsbUpgrade.Text = "软 件 更 新" 'Upgrade
        tsbContactUs.Text = "联 络 我 们" 'Contact us
        tsbSingAlong.Text = "圣 诗 软 件" 'sing along
        tsbManage.Text = "网 站 管 理" 'my website management

        ' setBtnLang also writes btnCFont.Text, so whichever of the two runs last decides the
        ' caption.
        btnCFont.Text = "繁 體"
        '--ChangCh buttons and labels--
        Label2.Text = "第"
        ' Resets the book label to the name used for TSButton1, regardless of which book is shown.
        lblBook.Text = "创 世 纪"

        TSButton58.Text = "希 伯 来 书"
        TSButton58.ToolTipText = "58. 希 伯 来 书"
        TSButton59.Text = "雅 各 书"
        TSButton59.ToolTipText = "59. 雅 各 书"
        TSButton60.Text = "彼 得 前 书"
        TSButton60.ToolTipText = "60. 彼 得 前 书"
        TSButton61.Text = "彼 得 後 书"
        TSButton61.ToolTipText = "61. 彼 得 後 书"
        TSButton62.Text = "约 翰 一 书"
        TSButton62.ToolTipText = "62. 约 翰 一 书"
        TSButton63.Text = "约 翰 二 书"
        TSButton63.ToolTipText = "63. 约 翰 二 书"
        TSButton64.Text = "约 翰 三 书"
        TSButton64.ToolTipText = "64. 约 翰 三 书"
        TSButton65.Text = "犹 大 书"
        TSButton65.ToolTipText = "65. 犹 大 书"
        TSButton66.Text = "启 示 录"
        TSButton66.ToolTipText = "66. 启 示 录"
        '--2
        TSButton49.Text = "以 弗 所 书"
        TSButton49.ToolTipText = "49. 以 弗 所 书"
        TSButton50.Text = "腓 立 比 书"
        TSButton50.ToolTipText = "50. 腓 立 比 书"
        TSButton51.Text = "歌 罗 西 书"
        TSButton51.ToolTipText = "51. 歌 罗 西 书"
        TSButton52.Text = "帖 撒 罗 尼 迦 前 书"
        TSButton52.ToolTipText = "52. 帖 撒 罗 尼 迦 前 书"
        TSButton53.Text = "帖 撒 罗 尼 迦 後 书"
        TSButton53.ToolTipText = "53. 帖 撒 罗 尼 迦 後 书"
        TSButton54.Text = "提 摩 太 前 书"
        TSButton54.ToolTipText = "54. 提 摩 太 前 书"
        TSButton55.Text = "提 摩 太 後 书"
        TSButton55.ToolTipText = "55. 提 摩 太 後 书"
        TSButton56.Text = "提 多 书"
        TSButton56.ToolTipText = "56. 提 多 书"
        TSButton57.Text = "腓 利 门 书"
        TSButton57.ToolTipText = "57. 腓 利 门 书"
        '--3
        TSButton40.Text = "马 太 福 音"
        TSButton40.ToolTipText = "40. 马 太 福 音"
        TSButton41.Text = "马 可 福 音"
        TSButton41.ToolTipText = "41. 马 可 福 音"
        TSButton42.Text = "路 加 福 音"
        TSButton42.ToolTipText = "42. 路 加 福 音"
        TSButton43.Text = "约 翰 福 音"
        TSButton43.ToolTipText = "43. 约 翰 福 音"
        TSButton44.Text = "使 徒 行 传"
        TSButton44.ToolTipText = "44. 使 徒 行 传"
        TSButton45.Text = "罗 马 书"
        TSButton45.ToolTipText = "45. 罗 马 书"
        TSButton46.Text = "哥 林 多 前 书"
        TSButton46.ToolTipText = "46. 哥 林 多 前 书"
        TSButton47.Text = "哥 林 多 後 书"
        TSButton47.ToolTipText = "47. 哥 林 多 後 书"
        TSButton48.Text = "加 拉 太 书"
        TSButton48.ToolTipText = "48. 加 拉 太 书"
        '--4
        TSButton27.Text = "但 以 理 书"
        TSButton27.ToolTipText = "27. 但 以 理 书"
        TSButton28.Text = "何 西 阿 书"
        TSButton28.ToolTipText = "28. 何 西 阿 书"
        TSButton29.Text = "约 珥 书"
        TSButton29.ToolTipText = "29. 约 珥 书"
        TSButton30.Text = "阿 摩 司 书"
        TSButton30.ToolTipText = "30. 阿 摩 司 书"
        TSButton31.Text = "俄 巴 底 亚 书"
        TSButton31.ToolTipText = "31. 俄 巴 底 亚 书"
        TSButton32.Text = "约 拿 书"
        TSButton32.ToolTipText = "32. 约 拿 书"
        TSButton33.Text = "弥 迦 书"
        TSButton33.ToolTipText = "33. 弥 迦 书"
        TSButton34.Text = "那 鸿 书"
        TSButton34.ToolTipText = "34. 那 鸿 书"
        TSButton35.Text = "哈 巴 谷 书"
        TSButton35.ToolTipText = "35. 哈 巴 谷 书"
        TSButton36.Text = "西 番 雅 书"
        TSButton36.ToolTipText = "36. 西 番 雅 书"
        TSButton37.Text = "哈 该 书"
        TSButton37.ToolTipText = "37. 哈 该 书"
        TSButton38.Text = "撒 迦 利 亚 书"
        TSButton38.ToolTipText = "38. 撒 迦 利 亚 书"
        TSButton39.Text = "玛 拉 基 书"
        TSButton39.ToolTipText = "39. 玛 拉 基 书"
        '--5
        TSButton14.Text = "历 代 志 下"
        TSButton14.ToolTipText = "14. 历 代 志 下"
        TSButton15.Text = "以 斯 拉 记"
        TSButton15.ToolTipText = "15. 以 斯 拉 记"
        TSButton16.Text = "尼 希 米 记"
        TSButton16.ToolTipText = "16. 尼 希 米 记"
        TSButton17.Text = "以 斯 帖 记"
        TSButton17.ToolTipText = "17. 以 斯 帖 记"
        TSButton18.Text = "约 伯 记"
        TSButton18.ToolTipText = "18. 约 伯 记"
        TSButton19.Text = "诗 篇"
        TSButton19.ToolTipText = "19. 诗 篇"
        TSButton20.Text = "箴 言"
        TSButton20.ToolTipText = "20. 箴 言"
        TSButton21.Text = "传 道 书"
        TSButton21.ToolTipText = "21. 传 道 书"
        TSButton22.Text = "雅 歌"
        TSButton22.ToolTipText = "22. 雅 歌"
        TSButton23.Text = "以 赛 亚 书"
        TSButton23.ToolTipText = "23. 以 赛 亚 书"
        TSButton24.Text = "耶 利 米 书"
        TSButton24.ToolTipText = "24. 耶 利 米 书"
        TSButton25.Text = "耶 利 米 哀 歌"
        TSButton25.ToolTipText = "25. 耶 利 米 哀 歌"
        TSButton26.Text = "以 西 结 书"
        TSButton26.ToolTipText = "26. 以 西 结 书"
        '--6
        TSButton1.Text = "创 世 纪"
        TSButton1.ToolTipText = "1. 创 世 纪"
        TSButton2.Text = "出 埃 及 记"
        TSButton2.ToolTipText = "2. 出 埃 及 记"
        TSButton3.Text = "利 未 记"
        TSButton3.ToolTipText = "3. 利 未 记"
        TSButton4.Text = "民 数 记"
        TSButton4.ToolTipText = "4. 民 数 记"
        TSButton5.Text = "申 命 记"
        TSButton5.ToolTipText = "5. 申 命 记"
        TSButton6.Text = "约 书 亚 记"
        TSButton6.ToolTipText = "6. 约 书 亚 记"
        TSButton7.Text = "士 师 记"
        TSButton7.ToolTipText = "7. 士 师 记"
        TSButton8.Text = "路 得 记"
        TSButton8.ToolTipText = "8. 路 得 记"
        TSButton9.Text = "撒 母 耳 记 上"
        TSButton9.ToolTipText = "9. 撒 母 耳 记 上"
        TSButton10.Text = "撒 母 耳 记 下"
        TSButton10.ToolTipText = "10. 撒 母 耳 记 下"
        TSButton11.Text = "列 王 记 上"
        TSButton11.ToolTipText = "11. 列 王 记 上"
        TSButton12.Text = "列 王 记 下"
        TSButton12.ToolTipText = "12. 列 王 记 下"
        TSButton13.Text = "历 代 志 上"
        TSButton13.ToolTipText = "13. 历 代 志 上"

        tsbFirst.Text = "首 章"
        tsbFirst.ToolTipText = "首 章"
        tsbPrevious.Text = "上一章"
        tsbPrevious.ToolTipText = "上一章"
        tsbNext.Text = "下一章"
        tsbNext.ToolTipText = "下一章"
        tsbLast.Text = "末 章"
        tsbLast.ToolTipText = "末 章"
        txtPY.ToolTipText = "1. 输入中文或拼音"
        txtCW.ToolTipText = "2. 输入中文或拼音"

        tsbSeekVerses.Text = "寻 找"

        Me.Text = "汉 语 拼 音 新 旧 约 圣 经 ( 和 合 本 )  -  专 用 版"
    End Sub

    ''' <summary>
    ''' A cfontSimpFlag of 1 gives "Trad" in crimson, and any other value gives "Simp" in dark
    ''' goldenrod.
    ''' </summary>
    Private Sub setBtnLang()
        If cfontSimpFlag = 1 Then
            btnCFont.Text = "Trad"
            btnCFont.ForeColor = Color.Crimson
        Else
            btnCFont.Text = "Simp"
            btnCFont.ForeColor = Color.DarkGoldenrod
        End If
    End Sub

    ''' <summary>
    ''' Fills a single KJV column with one or more rows per verse. The verse text is wrapped so that
    ''' a verse label appears only on its first row.
    ''' </summary>
    Private Sub showKJV(ByVal minVerseID As String, ByVal maxVerseID As String)
        Dim oleCMD As New OleDbCommand
        Dim oleCN As OleDbConnection
        Dim oleCMDr As OleDbDataReader
        Dim nrow, row_num As Integer
        Dim varray As String, kjvray As String
        Dim pyray As String
        Dim keyText As String
        Dim tempKey As String
        Dim pos1 As Integer
        Dim newkey As String
        Dim cuvtitle As String

        keyText = " " 'Dim full name variables
        Dim recnum As Integer = 0
        nrow = 0
        ' Showing the KJV-only list clears the PY and CUV modes. Callers that want those modes set
        ' their flag again after calling this method.
        PaPYOnOffFlag = 0
        CUVOnOffFlag = 0
        'Get the data from the reader to the Menu
        Dim sqlstr As String = _
        "SELECT VerseID, Verse, VersePY, KJV FROM CUVPY WHERE VerseID>=?" & _
        " AND VerseID <= ?" & _
        " ORDER BY VerseID"

        oleCMD = New OleDbCommand(sqlstr)
        ' OleDb binds the ? placeholders by position and ignores the parameter names, so these two
        ' calls must stay in min-then-max order.
        oleCMD.Parameters.AddWithValue("@minVerseID", minVerseID)
        oleCMD.Parameters.AddWithValue("@maxVerseID", maxVerseID)
        ' Create a connection.
        oleCN = New OleDbConnection(connectionString)
        ' Open the connection.
        oleCN.Open()

        'Execute reader
        oleCMD.Connection = oleCN
        ' The connection stays open until the whole loop has read every row, and is closed at the
        ' end of the method.
        oleCMDr = oleCMD.ExecuteReader(CommandBehavior.SingleResult)
        ' Old rows are cleared, and ListViewMakeColumnHeaders clears and rebuilds the columns, so
        ' each call fully replaces what the list shows.
        lvwKJVCUVpy.Items.Clear()
        lvwKJVCUVpy.LabelWrap = True
        lvwKJVCUVpy.FullRowSelect = True

        'Add Column Headers
        ListViewMakeColumnHeaders(Me.lvwKJVCUVpy, _
            "Verse", 50, HorizontalAlignment.Center, _
            "KJV", 750, HorizontalAlignment.Left)

        While (oleCMDr.Read())
            nrow = 0
            row_num = 0
            ' recnum counts returned records, so a label shows a verse's position within the range
            ' rather than its VerseID. A range of three rows is labelled "   1", "   2" and "
            ' 3".
            recnum = recnum + 1
            varray = oleCMDr.GetString(1)
            pyray = oleCMDr.GetString(2)
            ' GetString throws if a column holds DBNull, so every row in the range needs non-null
            ' text in columns 1 to 3.
            kjvray = oleCMDr.GetString(3)
            keyText = " "
            ' pos1 is the 1-based position of the first space, and 0 means the text has no space.
            pos1 = InStr(1, kjvray, keyText, CompareMethod.Text)

            tempKey = ""
            'Measuring the length of a string
            While pos1 > 0
                If pos1 > 0 Then
                    ' Holds the text from the start up to, but not including, the space at pos1.
                    tempKey = Mid$(kjvray, 1, pos1 - 1)
                End If

                Dim ghstrMeas As Graphics
                ghstrMeas = Me.CreateGraphics()
                Dim stridsizeMeas As New SizeF
                Dim strCWfont As New Font("Arial", 9.75)
                stridsizeMeas = ghstrMeas.MeasureString(tempKey, strCWfont)


                ' The row includes the word that pushed the width over 680. For example, with
                ' words "A B C D", if "A B" fits and "A B C" does not, the row is "A B C" and "D"
                ' stays in kjvray.
                If stridsizeMeas.Width > 680 Then
                    row_num = row_num + 1
                    nrow = 1
                    cuvtitle = "   " & CStr(recnum)
                    ' Only the first wrapped piece of a verse carries the label, and later pieces
                    ' leave the first column blank.
                    If row_num = 1 Then
                        ListViewMakeRow(Me.lvwKJVCUVpy, cuvtitle, tempKey)
                    Else
                        ListViewMakeRow(Me.lvwKJVCUVpy, "", tempKey)
                    End If

                    ' Keeps everything after the space. That is Len - pos1 characters starting at
                    ' pos1 + 1.
                    newkey = Mid$(kjvray, pos1 + 1, Len(kjvray) - pos1)

                    kjvray = newkey
                    ' Setting pos1 to 0 makes the next InStr start again at position 1 of the
                    ' shortened text.
                    pos1 = 0

                End If
                ghstrMeas.Dispose()
                strCWfont.Dispose()

                ' When no cut was made, the search continues just after the current space.
                pos1 = InStr(pos1 + 1, kjvray, keyText, CompareMethod.Text)

            End While

            ' The remaining text is always added as a final row. If an earlier piece already took
            ' the label, this row is unlabelled. A verse with no space, or one that fits, becomes
            ' a single labelled row.
            If nrow = 1 Then
                ListViewMakeRow(Me.lvwKJVCUVpy, "", kjvray)
            Else
                cuvtitle = "   " & CStr(recnum)
                ListViewMakeRow(Me.lvwKJVCUVpy, cuvtitle, kjvray)
            End If
        End While
        oleCN.Close()
    End Sub

    ''' <summary>
    ''' Adds one item whose text fills the first column, then adds each extra string as a subitem in
    ''' order. With no extra strings, only the first column is filled.
    ''' </summary>
    Private Sub ListViewMakeRow(ByVal lvw As ListView, _
    ByVal item_title As String, _
    ByVal ParamArray subitem_titles() As String)
        Dim new_row As ListViewItem = lvw.Items.Add(item_title)
        Dim i As Integer
        For i = subitem_titles.GetLowerBound(0) To _
            subitem_titles.GetUpperBound(0)
            new_row.SubItems.Add(subitem_titles(i))
        Next i
    End Sub
    ''' <summary>
    ''' Reads header_info as triples of name, width and alignment, so its length must be a multiple
    ''' of three. DirectCast needs the exact boxed types, so a width given as Double rather than
    ''' Integer throws InvalidCastException.
    ''' </summary>
    Private Sub ListViewMakeColumnHeaders(ByVal lvw As ListView, _
        ByVal ParamArray header_info() As Object)
        Dim i As Integer
        lvw.Columns.Clear()
        For i = header_info.GetLowerBound(0) To _
            header_info.GetUpperBound(0) Step 3
            lvw.Columns.Add(DirectCast(header_info(i), String), _
                DirectCast(header_info(i + 1), Integer), _
                DirectCast(header_info(i + 2), HorizontalAlignment))
        Next i
    End Sub
    ''' <summary>
    ''' Puts the UI into KJV mode by tinting the toggle, showing the list, and blacking out and
    ''' disabling the CW and PY buttons. It then loads the KJV-only list for the current range.
    ''' </summary>
    Private Sub btnKJV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKJV.Click
        KJVOnOffFlag = 1
        CUVOnOffFlag = 0

        tsbOnOffKJV.BackColor = Color.MistyRose
        tsbOnOffKJV.ToolTipText = "Show CUV & PinYin"
        lvwKJVCUVpy.Show()

        tsbOnOffCW.BackColor = Color.Black
        tsbOnOffCW.Enabled = False
        tsbOnOffPY.BackColor = Color.Black
        tsbOnOffPY.Enabled = False

        showKJV(inVerseIDmin, inVerseIDmax)
    End Sub

    ''' <summary>
    ''' Reuses btnKJV_Click for the UI state, which also loads a KJV-only list. CUVOnOffFlag must be
    ''' set after that call because showKJV resets it to 0. showKJV_CUV then clears and replaces
    ''' those rows.
    ''' </summary>
    Private Sub btnCUV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCUV.Click
        btnKJV_Click(sender, e)
        CUVOnOffFlag = 1
        showKJV_CUV(inVerseIDmin, inVerseIDmax)
    End Sub

    ''' <summary>
    ''' Builds a three-column view. Each verse's KJV text is wrapped at 320 pixels into kjvray, and
    ''' its CUV text is cut into 23-character chunks in cuvray. The two arrays are then written side
    ''' by side.
    ''' </summary>
    Private Sub showKJV_CUV(ByVal minVerseID As String, ByVal maxVerseID As String)
        Dim oleCMD As New OleDbCommand
        Dim oleCN As OleDbConnection
        Dim oleCMDr As OleDbDataReader
        Dim nrow, row_num, rowIn, rowIn2 As Integer
        ' Both arrays start with one empty element and are not cleared between records. rowIn and
        ' rowIn2 restart at 0 for each verse, so entries are overwritten from index 0. The writing
        ' loops read only up to the current verse's counts.
        Dim kjvline As String, kjvray() As String = {""}, cuvray() As String = {""}
        Dim keyText As String
        Dim pos1 As Integer
        Dim cuvtempKey As String
        Dim cuvpykey As String
        Dim cuvtitle As String
        Dim tempCUV As String
        Dim newcuvtxt As String

        keyText = " " 'Dim full name variables
        Dim recnum As Integer = 0
        nrow = 0
        'Get the data from the reader to the Menu
        Dim sqlstr As String = _
        "SELECT VerseID, Verse, VerseS, VersePY, KJV FROM CUVPY WHERE VerseID>=?" & _
        " AND VerseID <= ?" & _
        " ORDER BY VerseID"

        oleCMD = New OleDbCommand(sqlstr)
        oleCMD.Parameters.AddWithValue("@minVerseID", minVerseID)
        oleCMD.Parameters.AddWithValue("@maxVerseID", maxVerseID)
        ' Create a connection.
        oleCN = New OleDbConnection(connectionString)
        ' Open the connection.
        oleCN.Open()

        'Execute reader
        oleCMD.Connection = oleCN
        oleCMDr = oleCMD.ExecuteReader(CommandBehavior.SingleResult)
        lvwKJVCUVpy.Items.Clear()
        lvwKJVCUVpy.LabelWrap = True
        lvwKJVCUVpy.FullRowSelect = True

        'Add Column Headers
        ListViewMakeColumnHeaders(Me.lvwKJVCUVpy, _
            "Verse", 50, HorizontalAlignment.Center, _
            "KJV", 375, HorizontalAlignment.Left, _
            "CUV", 375, HorizontalAlignment.Left)

        While (oleCMDr.Read())
            nrow = 0
            row_num = 0
            rowIn = 0
            rowIn2 = 0
            recnum = recnum + 1

            ' A cfontSimpFlag of 0 takes the CUV text from Verse (column 1), and any other value
            ' takes it from VerseS (column 2).
            If (cfontSimpFlag = 0) Then
                cuvtempKey = oleCMDr.GetString(1)
            Else : cuvtempKey = oleCMDr.GetString(2)
            End If

            cuvpykey = oleCMDr.GetString(3)

            kjvline = oleCMDr.GetString(4)

            tempCUV = ""
            While True
                ' Takes 23 characters starting at rowIn*23+1 until Mid returns an empty string. A
                ' 50-character verse yields chunks of characters 1-23, 24-46 and 47-50, which
                ' leaves rowIn at 3.
                tempCUV = Mid$(cuvtempKey, rowIn * 23 + 1, 23)
                If (tempCUV = "") Then
                    Exit While
                End If
                ReDim Preserve cuvray(rowIn)
                cuvray(rowIn) = tempCUV
                rowIn = rowIn + 1
            End While

            'Extract and add to the array linews
            keyText = " "
            pos1 = InStr(1, kjvline, keyText, CompareMethod.Text)

            tempCUV = ""
            'Measuring the length of a string
            While pos1 > 0
                If pos1 > 0 Then
                    tempCUV = Mid$(kjvline, 1, pos1 - 1)
                End If

                Dim ghstrMeas As Graphics
                ghstrMeas = Me.CreateGraphics()
                Dim stridsizeMeas As New SizeF
                Dim strCWfont As New Font("Arial", 9.75)
                stridsizeMeas = ghstrMeas.MeasureString(tempCUV, strCWfont)


                ' The limit is 320 rather than 680 because the KJV column here is 375 wide instead
                ' of 750.
                If stridsizeMeas.Width > 320 Then
                    row_num = row_num + 1
                    nrow = 1
                    cuvtitle = "   " & CStr(recnum)
                    ' Both branches append the piece the same way. The verse label is applied
                    ' later, when the rows are written.
                    If row_num = 1 Then
                        ReDim Preserve kjvray(rowIn2)
                        kjvray(rowIn2) = tempCUV
                        rowIn2 = rowIn2 + 1
                    Else
                        ReDim Preserve kjvray(rowIn2)
                        kjvray(rowIn2) = tempCUV
                        rowIn2 = rowIn2 + 1
                    End If

                    newcuvtxt = Mid$(kjvline, pos1 + 1, Len(kjvline) - pos1)

                    kjvline = newcuvtxt
                    pos1 = 0

                End If
                ghstrMeas.Dispose()
                strCWfont.Dispose()

                pos1 = InStr(pos1 + 1, kjvline, keyText, CompareMethod.Text)

            End While

            ' The remaining KJV text is always appended, so kjvray holds at least one entry for
            ' the verse.
            If nrow = 1 Then
                ReDim Preserve kjvray(rowIn2)
                kjvray(rowIn2) = kjvline
                rowIn2 = rowIn2 + 1
            Else
                cuvtitle = "   " & CStr(recnum)
                ReDim Preserve kjvray(rowIn2)
                kjvray(rowIn2) = kjvline
                rowIn2 = rowIn2 + 1

            End If

            ' Turns the two counts into last indexes. rowIn2 is at least 0, while rowIn is -1 when
            ' the CUV text is empty.
            rowIn2 = rowIn2 - 1
            rowIn = rowIn - 1

            'Resetting the loop point by nrow and cuvnrow
            If rowIn2 >= rowIn Then

                Dim cup As Integer
                ' Pairs KJV and CUV lines up to the last CUV index, and only the first pair
                ' carries the label. For example, with three KJV pieces (rowIn2 = 2) and two CUV
                ' chunks (rowIn = 1), rows 0 and 1 are paired and row 2 has a blank CUV cell.
                For cup = 0 To rowIn
                    If cup = 0 Then
                        cuvtitle = "   " & CStr(recnum)
                        ListViewMakeRow(Me.lvwKJVCUVpy, cuvtitle, kjvray(cup), cuvray(cup))
                    Else
                        ListViewMakeRow(Me.lvwKJVCUVpy, "", kjvray(cup), cuvray(cup))
                    End If
                Next cup
                'Add spaces for CUV if the KJV text takes more lines than the CUV text
                For cup = rowIn + 1 To rowIn2
                    ListViewMakeRow(Me.lvwKJVCUVpy, "", kjvray(cup), "")
                Next cup

            ElseIf rowIn2 < rowIn Then
                Dim rown As Integer

                ' This is the mirror case. With one KJV piece and three CUV chunks, the first row
                ' holds both texts and the next two rows hold only CUV text.
                For rown = 0 To rowIn2
                    If rown = 0 Then
                        cuvtitle = "   " & CStr(recnum)
                        ListViewMakeRow(Me.lvwKJVCUVpy, cuvtitle, kjvray(rown), cuvray(rown))
                    Else
                        ListViewMakeRow(Me.lvwKJVCUVpy, "", kjvray(rown), cuvray(rown))
                    End If
                Next rown
                'Add spaces for KJV if the KJV text takes fewer lines than the CUV text
                For rown = rowIn2 + 1 To rowIn
                    ListViewMakeRow(Me.lvwKJVCUVpy, "", "", cuvray(rown))
                Next rown
            End If
        End While
        oleCN.Close()
    End Sub

    ''' <summary>
    ''' Toggles KJV mode. Turning it on matches btnKJV_Click. Turning it off hides the list,
    ''' re-enables and recolours the CW and PY buttons, and sets cwOnOffFlag to 0 and pyOnOffFlag to
    ''' 1 before tsbOnOffCW_Click runs with those values.
    ''' </summary>
    Private Sub tsbOnOffKJV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOnOffKJV.Click
        If KJVOnOffFlag = 0 Then
            KJVOnOffFlag = 1
            tsbOnOffKJV.BackColor = Color.MistyRose
            tsbOnOffKJV.ToolTipText = "Show CUV & PinYin"
            lvwKJVCUVpy.Show()

            tsbOnOffCW.BackColor = Color.Black
            tsbOnOffCW.Enabled = False
            tsbOnOffPY.BackColor = Color.Black
            tsbOnOffPY.Enabled = False
        Else
            KJVOnOffFlag = 0
            tsbOnOffKJV.BackColor = Color.DarkGray
            tsbOnOffKJV.ToolTipText = "Show KJV"
            lvwKJVCUVpy.Hide()
            tsbOnOffCW.Enabled = True
            tsbOnOffCW.BackColor = Color.Pink
            tsbOnOffPY.Enabled = True
            tsbOnOffPY.BackColor = Color.Aquamarine
            cwOnOffFlag = 0
            pyOnOffFlag = 1
            tsbOnOffCW_Click(sender, e)
        End If
        ' This runs in both branches, so the list is reloaded even when it has just been hidden.
        ' It also resets CUVOnOffFlag and PaPYOnOffFlag to 0.
        showKJV(inVerseIDmin, inVerseIDmax)
    End Sub

    ''' <summary>
    ''' Follows the same pattern as btnCUV_Click. PaPYOnOffFlag is set only after btnKJV_Click,
    ''' because its showKJV call clears the flag, and showKJV_PY then loads the current range.
    ''' </summary>
    Private Sub btnPY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPY.Click
        btnKJV_Click(sender, e)
        PaPYOnOffFlag = 1
        showKJV_PY(inVerseIDmin, inVerseIDmax)
    End Sub


End Class
