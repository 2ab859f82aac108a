' Handles chapter navigation, the toolbar links and the saving and loading of start-up settings
' for the reading form. The chapter buttons and the Return key in the chapter box first update the
' shared chapter in DBTier, then go through selectButton, which replays the click handler of the
' current book's toolbar button so that the book's display code runs again with the new chapter.
' Settings are kept in an XML file at DBTier.xmlLSPath: getParams reads the script flag and speech
' engine straight into DBTier and returns the last studied position, while the Disposed handler
' rebuilds that position from inVerseIDmin and saveParams writes all three back. Several toolbar
' buttons hide the list view and point the embedded browser at a help file or a web page, and the
' pinyin button switches between two renderers of the current verse range.
Option Strict Off
Option Explicit On

Imports System.Xml
Imports System.IO
Imports System.Data.OleDb
Imports System.Text
Imports VB = Microsoft.VisualBasic
Imports SpeechLib

Partial Public Class Browser
    Inherits System.Windows.Forms.Form

    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents tsbOnOffPY As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Every handler below that loads a page into WebBrowser1 hides this list view first, and so
    ''' does the pinyin toggle.
    ''' </summary>
    Friend WithEvents lvwKJVCUVpy As System.Windows.Forms.ListView

    '*********************************************************************
    Private Sub ChapterNr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ChapterNr.KeyPress
        ' Only Return commits the typed chapter; other keys are left to the text box as usual.
        If e.KeyChar = Chr(Keys.Return) Then
            If ChapterNr.Text = "" Then Exit Sub
            ' The text is stored exactly as typed, with no check against totalChapNbr, unlike the
            ' Next and Previous buttons, which clamp their results.
            DBTier.strChapterNr = ChapterNr.Text
            selectButton(sender, e)
        End If
    End Sub
    '*********************************************************************
    Private Sub selectButton(ByVal sender As Object, ByVal e As Object)

        ' Reruns the click handler of the button for the current book, passing sender and e
        ' through unchanged. The match is an exact string comparison, so "01" or any value outside
        ' "1" to "66" matches no branch, and then nothing is displayed or changed.
        If DBTier.strBookNr = "1" Then
            TSButton1_Click(sender, e)
        ElseIf DBTier.strBookNr = "2" Then
            TSButton2_Click(sender, e)
        ElseIf DBTier.strBookNr = "3" Then
            TSButton3_Click(sender, e)
        ElseIf DBTier.strBookNr = "4" Then
            TSButton4_Click(sender, e)
        ElseIf DBTier.strBookNr = "5" Then
            TSButton5_Click(sender, e)
        ElseIf DBTier.strBookNr = "6" Then
            TSButton6_Click(sender, e)
        ElseIf DBTier.strBookNr = "7" Then
            TSButton7_Click(sender, e)
        ElseIf DBTier.strBookNr = "8" Then
            TSButton8_Click(sender, e)
        ElseIf DBTier.strBookNr = "9" Then
            TSButton9_Click(sender, e)
        ElseIf DBTier.strBookNr = "10" Then
            TSButton10_Click(sender, e)
        ElseIf DBTier.strBookNr = "11" Then
            TSButton11_Click(sender, e)
        ElseIf DBTier.strBookNr = "12" Then
            TSButton12_Click(sender, e)
        ElseIf DBTier.strBookNr = "13" Then
            TSButton13_Click(sender, e)
        ElseIf DBTier.strBookNr = "14" Then
            TSButton14_Click(sender, e)
        ElseIf DBTier.strBookNr = "15" Then
            TSButton15_Click(sender, e)
        ElseIf DBTier.strBookNr = "16" Then
            TSButton16_Click(sender, e)
        ElseIf DBTier.strBookNr = "17" Then
            TSButton17_Click(sender, e)
        ElseIf DBTier.strBookNr = "18" Then
            TSButton18_Click(sender, e)
        ElseIf DBTier.strBookNr = "19" Then
            TSButton19_Click(sender, e)
        ElseIf DBTier.strBookNr = "20" Then
            TSButton20_Click(sender, e)
        ElseIf DBTier.strBookNr = "21" Then
            TSButton21_Click(sender, e)
        ElseIf DBTier.strBookNr = "22" Then
            TSButton22_Click(sender, e)
        ElseIf DBTier.strBookNr = "23" Then
            TSButton23_Click(sender, e)
        ElseIf DBTier.strBookNr = "24" Then
            TSButton24_Click(sender, e)
        ElseIf DBTier.strBookNr = "25" Then
            TSButton25_Click(sender, e)
        ElseIf DBTier.strBookNr = "26" Then
            TSButton26_Click(sender, e)
        ElseIf DBTier.strBookNr = "27" Then
            TSButton27_Click(sender, e)
        ElseIf DBTier.strBookNr = "28" Then
            TSButton28_Click(sender, e)
        ElseIf DBTier.strBookNr = "29" Then
            TSButton29_Click(sender, e)
        ElseIf DBTier.strBookNr = "30" Then
            TSButton30_Click(sender, e)
        ElseIf DBTier.strBookNr = "31" Then
            TSButton31_Click(sender, e)
        ElseIf DBTier.strBookNr = "32" Then
            TSButton32_Click(sender, e)
        ElseIf DBTier.strBookNr = "33" Then
            TSButton33_Click(sender, e)
        ElseIf DBTier.strBookNr = "34" Then
            TSButton34_Click(sender, e)
        ElseIf DBTier.strBookNr = "35" Then
            TSButton35_Click(sender, e)
        ElseIf DBTier.strBookNr = "36" Then
            TSButton36_Click(sender, e)
        ElseIf DBTier.strBookNr = "37" Then
            TSButton37_Click(sender, e)
        ElseIf DBTier.strBookNr = "38" Then
            TSButton38_Click(sender, e)
        ElseIf DBTier.strBookNr = "39" Then
            TSButton39_Click(sender, e)
        ElseIf DBTier.strBookNr = "40" Then
            TSButton40_Click(sender, e)
        ElseIf DBTier.strBookNr = "41" Then
            TSButton41_Click(sender, e)
        ElseIf DBTier.strBookNr = "42" Then
            TSButton42_Click(sender, e)
        ElseIf DBTier.strBookNr = "43" Then
            TSButton43_Click(sender, e)
        ElseIf DBTier.strBookNr = "44" Then
            TSButton44_Click(sender, e)
        ElseIf DBTier.strBookNr = "45" Then
            TSButton45_Click(sender, e)
        ElseIf DBTier.strBookNr = "46" Then
            TSButton46_Click(sender, e)
        ElseIf DBTier.strBookNr = "47" Then
            TSButton47_Click(sender, e)
        ElseIf DBTier.strBookNr = "48" Then
            TSButton48_Click(sender, e)
        ElseIf DBTier.strBookNr = "49" Then
            TSButton49_Click(sender, e)
        ElseIf DBTier.strBookNr = "50" Then
            TSButton50_Click(sender, e)
        ElseIf DBTier.strBookNr = "51" Then
            TSButton51_Click(sender, e)
        ElseIf DBTier.strBookNr = "52" Then
            TSButton52_Click(sender, e)
        ElseIf DBTier.strBookNr = "53" Then
            TSButton53_Click(sender, e)
        ElseIf DBTier.strBookNr = "54" Then
            TSButton54_Click(sender, e)
        ElseIf DBTier.strBookNr = "55" Then
            TSButton55_Click(sender, e)
        ElseIf DBTier.strBookNr = "56" Then
            TSButton56_Click(sender, e)
        ElseIf DBTier.strBookNr = "57" Then
            TSButton57_Click(sender, e)
        ElseIf DBTier.strBookNr = "58" Then
            TSButton58_Click(sender, e)
        ElseIf DBTier.strBookNr = "59" Then
            TSButton59_Click(sender, e)
        ElseIf DBTier.strBookNr = "60" Then
            TSButton60_Click(sender, e)
        ElseIf DBTier.strBookNr = "61" Then
            TSButton61_Click(sender, e)
        ElseIf DBTier.strBookNr = "62" Then
            TSButton62_Click(sender, e)
        ElseIf DBTier.strBookNr = "63" Then
            TSButton63_Click(sender, e)
        ElseIf DBTier.strBookNr = "64" Then
            TSButton64_Click(sender, e)
        ElseIf DBTier.strBookNr = "65" Then
            TSButton65_Click(sender, e)
        ElseIf DBTier.strBookNr = "66" Then
            TSButton66_Click(sender, e)
        End If

    End Sub
    Private Sub tsbFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbFirst.Click
        ' With Option Strict Off, the integer 1 is converted to the string "1" in both
        ' assignments.
        DBTier.strChapterNr = 1
        ChapterNr.Text = 1
        selectButton(sender, e)
    End Sub

    Private Sub tsbPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPrevious.Click
        ' With Option Strict Off, the text is converted to a number before the subtraction, so "5"
        ' becomes 4. Text that is not numeric throws an InvalidCastException here.
        ChapterNr.Text = ChapterNr.Text - 1
        DBTier.strChapterNr = ChapterNr.Text
        ' This is a late-bound numeric comparison: from chapter "1" the result is 0, which is
        ' clamped back to 1, so the same chapter is shown again.
        If DBTier.strChapterNr <= 0 Then
            DBTier.strChapterNr = 1
            ChapterNr.Text = 1
        End If
        '*****************
        selectButton(sender, e)
    End Sub

    Private Sub tsbNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNext.Click
        ' With a string and an integer, + does numeric addition under Option Strict Off, so "5"
        ' becomes 6 and does not become "51".
        ChapterNr.Text = ChapterNr.Text + 1
        DBTier.strChapterNr = ChapterNr.Text
        ' Past the last chapter, the value snaps back to totalChapNbr, so Next on the last chapter
        ' shows that chapter again.
        If ChapterNr.Text > DBTier.totalChapNbr Then
            DBTier.strChapterNr = DBTier.totalChapNbr
            ChapterNr.Text = DBTier.totalChapNbr
        End If

        '*****************
        selectButton(sender, e)
    End Sub

    Private Sub tsbLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbLast.Click
        ' totalChapNbr must already hold the chapter count of the book being shown, because no
        ' lookup is done here.
        DBTier.strChapterNr = DBTier.totalChapNbr
        ChapterNr.Text = DBTier.totalChapNbr
        selectButton(sender, e)
    End Sub
    Private Sub tsbManageBM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbManageBM.Click
        ' Show is non-modal, so AddToolStripButtons runs at once, before the user makes any change
        ' in the bookmark form.
        BookMarks.Show()
        AddToolStripButtons()
    End Sub
    '**********************************************************************************
    Private Sub saveParams(ByVal inSimpFlag As Integer, ByVal inBCVid As String, ByVal inSpkEngine As String)
        ' Overwrites the settings file at xmlLSPath as UTF-8, creating it if it is absent. The
        ' structure is InitParams/Param holding three child elements, which getParams reads back
        ' by tag name.
        Dim xmlWrite As New XmlTextWriter(DBTier.xmlLSPath, System.Text.Encoding.UTF8)
        With xmlWrite
            .Formatting = Formatting.Indented
            .WriteStartDocument()
            .WriteStartElement("InitParams")
            .WriteStartElement("Param")

            .WriteElementString("isSimplifiedC", CStr(inSimpFlag))
            .WriteElementString("LastStudy", inBCVid)
            .WriteElementString("TTSEngine", inSpkEngine)
            .WriteEndElement()
            ' WriteEndDocument closes the InitParams element that is still open after Param was
            ' closed.
            .WriteEndDocument()
            .Flush()
            .Close()
        End With
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reads the nodes in document order, remembering the name of the last element opened and
    ''' assigning each text node to whichever known tag came last. A tag that is missing leaves its
    ''' DBTier value untouched, and a missing LastStudy returns the empty string.
    ''' </summary>
    Private Function getParams()
        Dim inLastStudy As String = ""
        Dim xmlRead As New XmlTextReader(DBTier.xmlLSPath)
        Dim xmlTag As String  ' used to store an XML tag
        Dim First As Boolean  ' used to determine if it's the first tag

        ' With no resolver, external DTDs or entities named in the file are not fetched.
        xmlRead.XmlResolver = Nothing

        ' move to the content (instead of whitespace) - useful in a xml file when
        ' the file starts with whitespace
        xmlRead.MoveToContent()

        ' continue retrieving tags until no more in the file
        xmlTag = ""
        First = True
        While xmlRead.Read()
            If First Then First = False

            ' get the type of the node
            Select Case xmlRead.NodeType
                Case XmlNodeType.Element
                    ' store the name of the tag (for value later)
                    xmlTag = xmlRead.Name

                Case XmlNodeType.Text
                    If xmlTag = "isSimplifiedC" Then
                        ' CType throws if the text of isSimplifiedC is not a valid integer, which
                        ' ends the read before the file is closed.
                        DBTier.cfontSimpFlag = CType(xmlRead.Value, Integer)
                    ElseIf xmlTag = "LastStudy" Then
                        inLastStudy = xmlRead.Value
                    ElseIf xmlTag = "TTSEngine" Then
                        DBTier.SpkEngineStr = xmlRead.Value

                    End If
            End Select

        End While

        ' close the xml file
        xmlRead.Close()
        Return inLastStudy

    End Function
    '********************************************************************************
    Private Sub tsbHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbHelp.Click
        lvwKJVCUVpy.Hide()
        ' helpPath must form a valid absolute URI, or the Uri constructor throws.
        Me.WebBrowser1.Url = New System.Uri(DBTier.helpPath)
    End Sub

    Private Sub tsbUpgrade_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbUpgrade.Click
        lvwKJVCUVpy.Hide()
        ' Loads a fixed remote page into the embedded browser in place of the verse view.
        Me.WebBrowser1.Url = New System.Uri("http://www.scripturereader.example/KJVpyTTSBible/index.htm")
    End Sub
    Private Sub tsbContactUs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbContactUs.Click
        ' The executable name given to the constructor is replaced at once by a mailto URI, so the
        ' system's registered mail handler opens the message.
        Dim startInfo As New System.Diagnostics.ProcessStartInfo("Outlook.exe")
        startInfo.FileName = "mailto:contact@scripturereader.example"
        System.Diagnostics.Process.Start(startInfo)

    End Sub
    Private Sub tsbSingAlong_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSingAlong.Click
        lvwKJVCUVpy.Hide()
        ' Loads a fixed remote page into the embedded browser, as the upgrade button does.
        WebBrowser1.Url = New System.Uri("http://www.scripturereader.example/SingAlongWeb/index.htm")
    End Sub
    Private Sub tsbSelroRex_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSelroRex.Click
        lvwKJVCUVpy.Hide()
        ' Loads the fixed home page of the same site into the embedded browser.
        Me.WebBrowser1.Url = New System.Uri("http://www.scripturereader.example")
    End Sub
    Private Sub Browser_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' The position, script flag and speech engine are written when the form is disposed, so
        ' the next start can restore them.
        ' Both are taken from inVerseIDmin, the chapter shown: book "3" and chapter "005" give
        ' "3005". strChapterNr may be unpadded at this point, e.g. after a bookmark is picked.
        Dim inBookNr As String = Mid(DBTier.inVerseIDmin, 1, Len(DBTier.inVerseIDmin) - 6)
        ' Starting six characters from the end and taking three of them skips the book digits and
        ' drops the last three characters, which works for book numbers of one or two digits.
        Dim inChapNr As String = Mid(DBTier.inVerseIDmin, Len(DBTier.inVerseIDmin) - 5, 3)
        Dim inBCVid As String = inBookNr & inChapNr
        ' The script flag and speech engine are written back exactly as they are held in DBTier,
        ' so values loaded by getParams carry over unchanged if nothing altered them.
        saveParams(DBTier.cfontSimpFlag, inBCVid, DBTier.SpkEngineStr)
    End Sub
    Private Sub tsbOnOffPY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOnOffPY.Click
        lvwKJVCUVpy.Hide()

        ' The toggle does anything only when cwOnOffFlag is 1; in any other case the list view is
        ' still hidden but the flags and the display stay as they are.
        If DBTier.cwOnOffFlag = 1 Then

            ' Any value other than 1 counts as off, so that click sets the flag to 1. The colour
            ' and tooltip describe what the next click will do, and the same verse range from
            ' inVerseIDmin to inVerseIDmax is rendered again with the chosen renderer.
            If DBTier.pyOnOffFlag = 1 Then
                DBTier.pyOnOffFlag = 0
                tsbOnOffPY.BackColor = Color.DarkGray
                tsbOnOffPY.ToolTipText = "Show PinYin"
                showHtmNOpy(DBTier.inVerseIDmin, DBTier.inVerseIDmax)
            Else
                DBTier.pyOnOffFlag = 1
                tsbOnOffPY.BackColor = Color.Aquamarine
                tsbOnOffPY.ToolTipText = "Hide PinYin"
                showHtm(DBTier.inVerseIDmin, DBTier.inVerseIDmax)
            End If

        End If

    End Sub


End Class
