Public Class Sites

    '  所有的site 的数量
    Private lvwColumnSorter As ListViewColumnSorter
    ''' <summary>
    ''' Shared, so the count is common to every Sites window; LoadList resets it to zero.
    ''' </summary>
    Dim Shared selIdx, cntSites As Integer


    ''' <summary>
    ''' Closing does not save; only the Save button writes the file. The toolbar is rebuilt from
    ''' whatever the file holds at that point.
    ''' </summary>
    Private Sub frmSites_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        '  由于 Sites 由 Browser 呼叫显示，
        '  因此在结束时， 先把 Browser 里的 Tool Strip WebBrowser 内容更新完毕后 再把它 Unload 掉
        Browser.AddToolStripButtons()

    End Sub

    Private Sub frmSites_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadList()
    End Sub

    Private Sub LoadList()

        '   清空最初显示设定
        cntSites = 0
        lvwWebSites.Items.Clear()

        '=====================================================================
        '  读取数据库
        Dim xmlrdr As New Xml.XmlTextReader(DBTier.xmlPath)
        ' With no resolver, external DTDs and entities referenced by the file are not fetched.
        xmlrdr.XmlResolver = Nothing
        xmlrdr.MoveToContent()
        Dim elementName As String = ""
        Dim blnNewSiteName As Boolean = True
        Dim tmplvi As ListViewItem = Nothing

        '  设定要显示的 Columns
        lvwWebSites.Columns.Add("Site Name", 160, HorizontalAlignment.Center)
        lvwWebSites.Columns.Add("URL", 280, HorizontalAlignment.Center)


        ' 依次处理所有读到的值
        While (xmlrdr.Read())
            ' Each site is built from a Name text node and then a URL text node. A URL closes the
            ' current item and adds it to the list, so Name must come before URL within each site.
            If blnNewSiteName = True Then
                tmplvi = New ListViewItem
                blnNewSiteName = False
            End If

            Select Case xmlrdr.NodeType
                Case Xml.XmlNodeType.Element
                    elementName = xmlrdr.Name
                    ' Report the name of the node you find.

                Case Xml.XmlNodeType.Text
                    If (elementName = "Name") Then
                        ' The count rises on Name, not URL, so a Name without a following URL is
                        ' counted but never listed.
                        cntSites = cntSites + 1
                        tmplvi.Text = xmlrdr.Value
                    End If
                    If (elementName = "URL") Then
                        'AllowDrop: 获取或设置一个值，指示控件是否可以接受用户通过拖放操作拖入它的项。
                        lvwWebSites.AllowDrop = True
                        tmplvi.SubItems.Add(xmlrdr.Value)
                        lvwWebSites.Items.Add(tmplvi)
                        blnNewSiteName = True

                    End If

            End Select
        End While

        '   显示总数
        Me.Text = "Manage Web Sites （" & cntSites & " items）"

        '======================================================================
        '    关闭 Xml Reader
        xmlrdr.Close()

    End Sub


    Private Sub btnAddSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSite.Click
        '   如果輸入框里是空的，生成警告。

        If txtWebSite.Text = "" Or txtURL.Text = "" Then
            MsgBox("Please fill in the empty box!", MsgBoxStyle.OkOnly, "Add to Site")
        Else

            '///////////////////////////////////////////////////////////////////////////////
            '   把新网站加入列表
            Dim tmpLVI As New ListViewItem

            tmpLVI.Text = txtWebSite.Text
            tmpLVI.SubItems.Add(txtURL.Text)
            lvwWebSites.Items.Add(tmpLVI)

            '///////////////////////////////////////////////////////////////////////////////
            '   加完后清空输入框，方便下一个
            txtWebSite.Text = ""
            txtURL.Text = ""

            '   总数加一
            cntSites = cntSites + 1
            '   显示新的总数

            Me.Text = "Manage Web Sites （" & cntSites & " items）"

        End If
    End Sub

    Private Sub btnRemoveSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveSite.Click
        Dim selItem As ListView.SelectedIndexCollection = lvwWebSites.SelectedIndices
        Dim selItemIdx() As Integer
        Dim ii As Integer

        ' Holds one more slot than the selection count. With nothing selected the removal loop
        ' does not run.
        ReDim Preserve selItemIdx(0)
        selItemIdx(0) = 0
        Dim selCount As Integer = selItem.Count
        For ii = 0 To selCount - 1
            ReDim Preserve selItemIdx(ii + 1)
            selItemIdx(ii) = selItem(ii)
        Next


        Dim iRemovedItemsCnt As Integer = 0
        ' The For bound is evaluated once, so this runs selCount times. Each earlier removal
        ' shifts later rows up by one: with rows 2 and 5 selected, RemoveAt(2) is followed by
        ' RemoveAt(5 - 1 = 4). This relies on SelectedIndices being in ascending order.
        For jj As Integer = 0 To selCount - iRemovedItemsCnt - 1
            lvwWebSites.Items.RemoveAt(selItemIdx(jj) - iRemovedItemsCnt)
            iRemovedItemsCnt = iRemovedItemsCnt + 1
        Next

        '   移除的项目数，需从总数里扣除
        cntSites = cntSites - selCount
        Me.Text = "Manage Web Sites （" & cntSites & " items）"

        '   因为加完物件后 Add 键不能被按下，只能按 Update 键，
        '   因此也只能取消网站的名字 
        btnUpdate.Visible = False

    End Sub

    Private Sub lvwWebSites_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwWebSites.Click
        ' Editing applies to the first selected row. SubItems(1) is the URL column. A click that
        ' leaves no row selected changes nothing.
        If lvwWebSites.SelectedItems.Count = 0 Then Exit Sub
        selIdx = lvwWebSites.SelectedItems(0).Index
        '   migrate text box.
        Dim webSite As String = lvwWebSites.SelectedItems(0).Text
        Dim webAddress As String = lvwWebSites.SelectedItems(0).SubItems(1).Text
        txtWebSite.Text = webSite
        txtURL.Text = webAddress


        btnUpdate.Visible = True
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If txtWebSite.Text = "" Or txtURL.Text = "" Then
            MsgBox("Please fill in the empty box!", MsgBoxStyle.OkOnly, "Add to Site")
        ElseIf lvwWebSites.SelectedItems.Count > 0 Then
            ' This changes only the selected row of the list; nothing is written until Save.
            lvwWebSites.SelectedItems(0).Text = txtWebSite.Text
            lvwWebSites.SelectedItems(0).SubItems(1).Text = txtURL.Text
        End If

    End Sub

    Private Sub lvwWebSites_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwWebSites.ColumnClick


        ' Determine whether the column is the same as the last column clicked.
        If e.Column = lvwColumnSorter.SortColumn Then
            ' Reverse the current sort direction for this column.
            If (lvwColumnSorter.Order = SortOrder.Ascending) Then
                lvwColumnSorter.Order = SortOrder.Descending
            Else
                lvwColumnSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            lvwColumnSorter.SortColumn = e.Column
            lvwColumnSorter.Order = SortOrder.Ascending
        End If

        ' Perform the sort with these new sort options.
        lvwWebSites.Sort()

    End Sub

    ' Move the dragged items to the drop location.
    Private Sub lvwWebSites_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvwWebSites.DragDrop
        '   只有选中了项目时 才抽出数据（SelectedItems）来拉。
        If lvwWebSites.SelectedItems.Count = 0 Then
            ' If no item is selected, there is nothing to move.
            Return
        End If

        '   点击并移动到　list 文字上 获得其座标
        Dim targetPoint As Point = lvwWebSites.PointToClient(New Point(e.X, e.Y))
        ' Retrieve the item at the drop location.
        Dim targetItem As ListViewItem = lvwWebSites.GetItemAt(targetPoint.X, targetPoint.Y)

        If targetItem Is Nothing Then
            Return
        End If

        ' Retrieve the index of the target item.
        Dim dropIndex As Integer = targetItem.Index

        ' Retrieve the dragged items.
        Dim items(lvwWebSites.SelectedItems.Count) As ListViewItem

        ' Save all selected list items.
        For i As Integer = 0 To lvwWebSites.SelectedItems.Count - 1
            items(i) = lvwWebSites.SelectedItems(i)
        Next

        ' Iterate through the items and remove it from the source
        ' location and insert to the target location.
        For i As Integer = 0 To lvwWebSites.SelectedItems.Count - 1
            Dim item As ListViewItem = items(i)
            Dim insertIndex As Integer = dropIndex

            ' Do nothing if the insertion point is same.
            If insertIndex = item.Index Then
                ' This ends the whole move, not just this item, so the remaining selected items
                ' stay where they are.
                Return
            End If

            ' Insert the item to the new location.
            ' Target index is decreased implicitly due to the item removal.
            ' So compensate it by increasing the index by 1 only if the 
            ' source index is lower than the target.
            If item.Index < insertIndex Then
                insertIndex = insertIndex + 1
            Else
                insertIndex = dropIndex + i
            End If

            Dim copyItem As ListViewItem = CType(item.Clone(), ListViewItem)

            ' 把 drag source 以外的元素 一一 Add into ListViewItemのコピーを追加する。
            lvwWebSites.Items.Insert(insertIndex, copyItem)

            ' Remove the source item.
            lvwWebSites.Items.Remove(item)
        Next i

    End Sub


    Private Sub lvwWebSites_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvwWebSites.DragEnter
        '   是否可以使用拖法

        Dim i As Integer
        '   GetFormats 返回给定数格式名的数组。
        For i = 0 To e.Data.GetFormats.Length - 1
            ' This format name is the type of the collection passed to DoDragDrop in ItemDrag.
            ' Only drags from this list get Move; any other drag keeps the default effect.
            If e.Data.GetFormats()(i).Equals("System.Windows.Forms.ListView+SelectedListViewItemCollection") Then
                ' 如果是ListViewのアイテムがドラッグされたら、ドロップ先へ移動する旨を表示する。
                ' 当数据已拉到拖入的目的地，则允许拉入。
                e.Effect = DragDropEffects.Move
            End If
        Next

    End Sub

    ' Autoscroll whenever the user drags the data to the bounds of the
    ' ListView.
    Private Sub lvwWebSites_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvwWebSites.DragOver
        Static inDrag As Boolean = False
        Static lastIndex As Integer = 0

        Dim targetPoint As Point

        Try
            ' The static flag blocks re-entry while a previous DragOver is still running. The
            ' statics keep their values between drags.
            If inDrag Then
                Return
            Else
                inDrag = True
            End If
            'Get the y coordinate of the listview beginning
            Dim y As Integer = lvwWebSites.Top
            ' Retrieve the item at the drop location.
            targetPoint = Me.PointToClient(New Point(e.X, e.Y))
            ' The point is relative to the form, so the list's Top is subtracted to reach list
            ' coordinates for y.
            Dim dropItem As ListViewItem = lvwWebSites.GetItemAt(targetPoint.X, targetPoint.Y - y)

            If dropItem Is Nothing Then
                inDrag = False
                Return
            End If

            ' Zero is treated as "no row seen yet".
            If lastIndex = 0 Then
                lastIndex = dropItem.Index
            Else
                If dropItem.Index < lastIndex Then
                    ' Scrolling one row toward the pointer can go out of range at the ends; that
                    ' exception is swallowed.
                    Try
                        lvwWebSites.EnsureVisible(lastIndex - 1)
                        lastIndex = dropItem.Index
                    Catch
                    End Try
                Else
                    If dropItem.Index > lastIndex Then
                        Try
                            lvwWebSites.EnsureVisible(lastIndex + 1)
                            lastIndex = dropItem.Index
                        Catch
                        End Try
                    Else
                        lastIndex = dropItem.Index
                        dropItem.EnsureVisible()
                    End If
                End If

            End If

            e.Effect = DragDropEffects.Move
            inDrag = False

        Catch ex As Exception
            ' Do nothing.
            e.Effect = DragDropEffects.None
            inDrag = False
        End Try

    End Sub

    Private Sub lvwWebSites_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lvwWebSites.ItemDrag
        '   ItemDrag 发生于某个项目开始拖动操作时。
        Me.lvwWebSites.DoDragDrop(lvwWebSites.SelectedItems, DragDropEffects.Move)
    End Sub

    Private Sub saveXML()

        ' This overwrites the file at DBTier.xmlPath.
        Dim oXWriter As New Xml.XmlTextWriter(DBTier.xmlPath, System.Text.Encoding.UTF8)
        With oXWriter
            'Generate format
            .Formatting = Xml.Formatting.Indented
            'Write to the beginning
            .WriteStartDocument()
            'Start writing the root node
            .WriteStartElement("WebSites")
            'Start Writing child nodes
            Dim tmpLVI As ListViewItem
            ' Items are written in their current display order, so sorting and dragging are kept.
            ' Name is written before URL, which is the order LoadList needs.
            For Each tmpLVI In lvwWebSites.Items
                .WriteStartElement("WebSite")
                .WriteElementString("Name", tmpLVI.Text)
                .WriteElementString("URL", tmpLVI.SubItems(1).Text)
                .WriteEndElement()
            Next
            .WriteEndElement()
            '   To the end of the XML
            .WriteEndDocument()
            '   refresh X Writer
            .Flush()
            '   Close X Writer
            .Close()
        End With

        MsgBox("Web site saved!", MsgBoxStyle.OkOnly, "Save Web Site")
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        saveXML()
    End Sub
End Class
