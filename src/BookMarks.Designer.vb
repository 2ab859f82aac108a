<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BookMarks
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BookMarks))
        Me.btnAddBM = New System.Windows.Forms.Button
        Me.btnRemoveBM = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtBookID = New System.Windows.Forms.TextBox
        Me.txtChapID = New System.Windows.Forms.TextBox
        Me.txtVerseID = New System.Windows.Forms.TextBox
        Me.lvwBookMarks = New System.Windows.Forms.ListView
        Me.SuspendLayout()
        '
        'btnAddBM
        '
        Me.btnAddBM.Location = New System.Drawing.Point(496, 190)
        Me.btnAddBM.Name = "btnAddBM"
        Me.btnAddBM.Size = New System.Drawing.Size(84, 36)
        Me.btnAddBM.TabIndex = 1
        Me.btnAddBM.Text = "Add"
        '
        'btnRemoveBM
        '
        Me.btnRemoveBM.Location = New System.Drawing.Point(496, 260)
        Me.btnRemoveBM.Name = "btnRemoveBM"
        Me.btnRemoveBM.Size = New System.Drawing.Size(84, 36)
        Me.btnRemoveBM.TabIndex = 2
        Me.btnRemoveBM.Text = "Delete"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(496, 330)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(84, 36)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "Save"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(38, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Book"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(38, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Chapter"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(38, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Verse"
        '
        'txtBookID
        '
        Me.txtBookID.Location = New System.Drawing.Point(97, 41)
        Me.txtBookID.Name = "txtBookID"
        Me.txtBookID.Size = New System.Drawing.Size(250, 20)
        Me.txtBookID.TabIndex = 4
        '
        'txtChapID
        '
        Me.txtChapID.Location = New System.Drawing.Point(97, 77)
        Me.txtChapID.Name = "txtChapID"
        Me.txtChapID.Size = New System.Drawing.Size(60, 20)
        Me.txtChapID.TabIndex = 5
        '
        'txtVerseID
        '
        Me.txtVerseID.Location = New System.Drawing.Point(97, 113)
        Me.txtVerseID.Name = "txtVerseID"
        Me.txtVerseID.Size = New System.Drawing.Size(60, 20)
        Me.txtVerseID.TabIndex = 6
        '
        'lvwBookMarks
        '
        Me.lvwBookMarks.FullRowSelect = True
        Me.lvwBookMarks.GridLines = True
        Me.lvwBookMarks.Location = New System.Drawing.Point(21, 160)
        Me.lvwBookMarks.Name = "lvwBookMarks"
        Me.lvwBookMarks.Size = New System.Drawing.Size(440, 277)
        Me.lvwBookMarks.TabIndex = 0
        Me.lvwBookMarks.UseCompatibleStateImageBehavior = False
        Me.lvwBookMarks.View = System.Windows.Forms.View.Details
        '
        'BookMarks
        '
        Me.ClientSize = New System.Drawing.Size(616, 476)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtVerseID)
        Me.Controls.Add(Me.txtChapID)
        Me.Controls.Add(Me.txtBookID)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnRemoveBM)
        Me.Controls.Add(Me.btnAddBM)
        Me.Controls.Add(Me.lvwBookMarks)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(200, 120)
        Me.Name = "BookMarks"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Manage Bookmarks"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvwBookMarks As System.Windows.Forms.ListView
    Friend WithEvents btnAddBM As System.Windows.Forms.Button
    Friend WithEvents btnRemoveBM As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtBookID As System.Windows.Forms.TextBox
    Friend WithEvents txtChapID As System.Windows.Forms.TextBox
    Friend WithEvents txtVerseID As System.Windows.Forms.TextBox
End Class
