''' <summary>
''' Bookmark window. The boxes hold a book's name, a chapter and a verse; Save writes the list to
''' DBTier.xmlBMPath, from which the list and Browser's side toolbar are built.
''' </summary>
Public Class BookMarks

    ''' <summary>
    ''' As in Sites, closing does not save, and the toolbar is rebuilt from the file.
    ''' </summary>
    Private Sub BookMarks_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Browser.AddToolStripButtons()
    End Sub

    Private Sub BookMarks_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Items and columns are both cleared before rebuilding, so the list holds only what the
        ' file has, in file order.
        lvwBookMarks.Items.Clear()
        lvwBookMarks.Columns.Clear()
        lvwBookMarks.Columns.Add("Book", 200, HorizontalAlignment.Left)
        lvwBookMarks.Columns.Add("Chapter", 100, HorizontalAlignment.Center)
        lvwBookMarks.Columns.Add("Verse", 100, HorizontalAlignment.Center)

        Dim xmlDoc As New Xml.XmlDocument
        ' Load throws if the file is missing or not well-formed XML, and nothing here catches it.
        xmlDoc.Load(DBTier.xmlBMPath)
        For Each bookMark As Xml.XmlNode In xmlDoc.SelectNodes("/BookMarks/BookMark")
            ' Each BookMark node needs Book, Chapter and Verse children. The book goes in column
            ' 0, and the chapter and verse go in sub-items 1 and 2, the positions btnOK_Click
            ' reads back.
            Dim tmpLVI As New ListViewItem(bookMark("Book").InnerText)
            tmpLVI.SubItems.Add(bookMark("Chapter").InnerText)
            tmpLVI.SubItems.Add(bookMark("Verse").InnerText)
            lvwBookMarks.Items.Add(tmpLVI)
        Next
    End Sub

    ''' <summary>
    ''' The book's name from its number, as on Browser's book buttons.
    ''' </summary>
    Function cvtoBookName(ByVal inBookNr As String)
        Return foundList.cvtoBookName(inBookNr)
    End Function

    Private Sub btnAddBM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddBM.Click
        ' Any empty box rejects the add. Any other text, duplicates included, is accepted as
        ' typed.
        If txtBookID.Text = "" Or txtChapID.Text = "" Or txtVerseID.Text = "" Then
            MsgBox("Please fill in the empty box!", MsgBoxStyle.OkOnly, "Add to Bookmarks")
        Else
            Dim tmpLVI As New ListViewItem(txtBookID.Text)
            tmpLVI.SubItems.Add(txtChapID.Text)
            tmpLVI.SubItems.Add(txtVerseID.Text)
            lvwBookMarks.Items.Add(tmpLVI)
            ' The boxes are cleared only after a successful add, so rejected input stays for
            ' correction.
            txtBookID.Text = ""
            txtChapID.Text = ""
            txtVerseID.Text = ""
        End If
    End Sub

    Private Sub btnRemoveBM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveBM.Click
        ' The loop runs backwards because each Remove shrinks SelectedItems. With three selected,
        ' i takes 2, 1, then 0.
        For i As Integer = lvwBookMarks.SelectedItems.Count - 1 To 0 Step -1
            lvwBookMarks.SelectedItems(i).Remove()
        Next
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The file at xmlBMPath is overwritten. An empty list writes a bare BookMarks root, which
        ' Load reads back as zero rows.
        Dim oXWriter As New Xml.XmlTextWriter(DBTier.xmlBMPath, System.Text.Encoding.UTF8)
        With oXWriter
            .Formatting = Xml.Formatting.Indented
            .WriteStartDocument()
            .WriteStartElement("BookMarks")
            For Each tmpLVI As ListViewItem In lvwBookMarks.Items
                .WriteStartElement("BookMark")
                .WriteElementString("Book", tmpLVI.Text)
                .WriteElementString("Chapter", tmpLVI.SubItems(1).Text)
                .WriteElementString("Verse", tmpLVI.SubItems(2).Text)
                .WriteEndElement()
            Next
            .WriteEndElement()
            .WriteEndDocument()
            ' Close flushes and releases the file, so Load and the toolbar rebuild can read it.
            .Close()
        End With

        ' The window stays open after saving, so further edits can be saved again.
        MsgBox("Bookmark saved!", MsgBoxStyle.OkOnly, "Save Bookmark")
    End Sub
End Class
