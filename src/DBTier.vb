''' <summary>
''' Keeps the application's selection, display flags, fetched verse texts and search results in
''' Shared fields, and provides instance methods that read and change the CUVPY table through OLE
''' DB. Each method builds its own connection from the shared connectionString and closes it after
''' use. VerseIDs are built by joining strBookNr, the Browser ChapterNr text padded to three digits
''' and the verse number padded to three digits; the padded chapter is written back into
''' strChapterNr. Lookups return their texts through strVerse and strVersePY, VerseIDUpdate takes
''' its new texts from strIDVerse and strIDVersePY, and VerseSearch leaves its row count in
''' countTable.
''' </summary>
Public Class DBTier
    Public Shared OSVersion As String

    Public Shared inVerseIDmin As String
    Public Shared inVerseIDmax As String
    Public Shared SpkEngineStr As String

    ''' <summary>
    ''' This connection string is used by every data method here and by the Browser list view, so it
    ''' must be set before any of them runs.
    ''' </summary>
    Public Shared connectionString As String
    Public Shared pyOnOffFlag As Integer = 0 '1 = i click button on/off 'Pin Yin'
    Public Shared cwOnOffFlag As Integer = 0 '1 = i click button on/off 'Chinese Words'
    Public Shared KJVOnOffFlag As Integer = 1 '1 = i click button on/off 'KJV'
    Public Shared CUVOnOffFlag As Integer = 0 '1 = i click button on/off 'KJV & CUV'
    Public Shared PaPYOnOffFlag As Integer = 0 '1 = i click button on/off 'KJV & PinYin'

    Public Shared xmlPath As String
    Public Shared xmlBMPath As String
    Public Shared xmlLSPath As String
    Public Shared helpPath As String

    ''' <summary>
    ''' It is joined unpadded at the front of each VerseID, and the speak button checks it against
    ''' "1".
    ''' </summary>
    Public Shared strBookNr As String
    ''' <summary>
    ''' It holds the three-digit form, such as "005", once VerseGetItem or VerseUpdateItem has
    ''' padded it.
    ''' </summary>
    Public Shared strChapterNr As String
    Public Shared strVerseNr As String

    Public Shared strVerse As String ' for holding CUV phrase value from db
    Public Shared strVersePY As String ' for holding PinYin phrase value from db

    Public Shared seekVerse As String ' for holding CUV phrase value from db
    Public Shared seekVersePY As String ' for holding PinYin phrase value from db

    ''' <summary>
    ''' VerseIDUpdate sends these two as the new Verse and VersePY texts.
    ''' </summary>
    Public Shared strIDVerse As String ' for holding CUV phrase value from db
    Public Shared strIDVersePY As String ' for holding PinYin phrase value from db
    Public Shared bookChapVerse As String ' for holding Book Chapter and Verse value from db

    Public Shared gstrVerseID() As String
    Public Shared gstrVerse() As String
    Public Shared gstrVersePY() As String

    Public Shared versePlay As Integer
    'versePlay = 1 is start, versePlay = 2 is first play after the
    'verse list is prepared and ready to be played
    'versePlay = 0 is when reading the Nexts Verse to play
    '----
    Public Shared totalChapNbr As Integer 'Get Book Number, Chapter Number of curr selection

    ''' <summary>
    ''' VerseSearch sets this to the number of rows that matched.
    ''' </summary>
    Public Shared countTable As Integer
    Public Shared countVNbr As Integer
    Public Shared foundFlagChk As Integer

    Public Shared endSpeechFlag As Integer
    Public Shared pauseFlag As Integer

    Public Shared seekMatchFlag As Integer
    Public Shared replacedFlag As Integer

    Public Shared cTTSEngineFlag As Integer 'TTS Engine Flag
    ''' <summary>
    ''' The Browser list view reads the Verse column when this is 0 and the VerseS column otherwise.
    ''' </summary>
    Public Shared cfontSimpFlag As Integer 'Simplified Chinese Font Flag
    Public Shared selPhraseFlag As Integer

    Public Shared pyinW() As String ' Chinese words
    Public Shared pyinWB() As String ' backup Chinese words

    Public Shared maxVerse As Integer

    Public Shared ttsSpeed As Integer
    Public Shared ttsPitch As Integer

    ''' <summary>
    ''' Loads every CUVPY row into a DataSet table named CUVPY; Fill opens and closes the connection
    ''' itself because it is handed a closed one.
    ''' </summary>
    Public Function VersesList() As DataSet


        Dim sqlCmd As String
        Dim dbConnection As OleDb.OleDbConnection
        Dim dbVersesDataset As OleDb.OleDbDataAdapter
        Dim dsVerses As DataSet

        sqlCmd = "SELECT * FROM CUVPY;"
        dbConnection = New OleDb.OleDbConnection(connectionString)
        dbVersesDataset = New OleDb.OleDbDataAdapter(sqlCmd, dbConnection)

        dsVerses = New DataSet()
        dbVersesDataset.Fill(dsVerses, "CUVPY")

        Return dsVerses

    End Function

    ''' <summary>
    ''' Runs procVersesAddItem with VNbr, Verse and VersePY bound by position in that order, with
    ''' VNbr sent as VarChar text.
    ''' </summary>
    Public Sub VersesAddItem(ByVal VNbr As Integer, ByVal Verse As String, ByVal VersePY As String)

        Dim dbcmdAddVerse As New OleDb.OleDbCommand
        Dim dbConnection As OleDb.OleDbConnection
        Dim parmVNbr As New OleDb.OleDbParameter
        Dim parmVerse As New OleDb.OleDbParameter
        Dim parmVersePY As New OleDb.OleDbParameter

        dbConnection = New OleDb.OleDbConnection(connectionString)
        dbcmdAddVerse.Connection = dbConnection

        With parmVNbr
            .ParameterName = "VNbr"
            .OleDbType = OleDb.OleDbType.VarChar
            .Value = VNbr
        End With
        dbcmdAddVerse.Parameters.Add(parmVNbr)


        With parmVerse
            .ParameterName = "Verse"
            .OleDbType = OleDb.OleDbType.VarChar
            .Value = Verse
        End With
        dbcmdAddVerse.Parameters.Add(parmVerse)

        With parmVersePY
            .ParameterName = "VersePY"
            .OleDbType = OleDb.OleDbType.VarChar
            .Value = VersePY
        End With
        dbcmdAddVerse.Parameters.Add(parmVersePY)

        dbcmdAddVerse.CommandText = "EXECUTE procVersesAddItem"

        dbConnection.Open()
        dbcmdAddVerse.ExecuteNonQuery()
        dbConnection.Close()

    End Sub

    ''' <summary>
    ''' Builds the VerseID for verse VNbr of the current book and chapter and runs procUpdateVerse,
    ''' procUpdateVersePY or both. Each procedure receives the same three parameters in the order
    ''' inVerseID, inVerse, inVersePY.
    ''' </summary>
    Public Sub VerseUpdateItem(ByVal TableName As String, ByVal VNbr As String, ByVal Verse As String, ByVal VersePY As String)

        Dim dbcmdEditVerse As New OleDb.OleDbCommand
        Dim dbConnection As OleDb.OleDbConnection
        Dim verseID As String
        Dim parmVerseID As New OleDb.OleDbParameter
        Dim parmVerse As New OleDb.OleDbParameter
        Dim parmVersePY As New OleDb.OleDbParameter

        dbConnection = New OleDb.OleDbConnection(connectionString)
        dbcmdEditVerse.Connection = dbConnection

        ' Reads the chapter from the Browser form and overwrites the shared strChapterNr with its
        ' padded form.
        strChapterNr = Browser.ChapterNr.Text

        ' Padding to three digits turns "5" into "005" and "12" into "012"; three or more
        ' characters are left unchanged.
        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" + strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" + strChapterNr
        End If

        ' This local shadows the shared strVerse, so the shared field is not changed here.
        Dim strVerse As String

        strVerse = Convert.ToString(VNbr)

        If Len(strVerse) = 1 Then
            strVerse = "00" + strVerse
        ElseIf Len(strVerse) = 2 Then
            strVerse = "0" + strVerse
        End If

        ' For example, book "1", chapter 5 and verse 12 give "1" & "005" & "012" = "1005012".
        verseID = strBookNr + strChapterNr + strVerse

        With parmVerseID
            .ParameterName = "inVerseID"
            .OleDbType = OleDb.OleDbType.VarChar
            .Value = verseID
        End With
        dbcmdEditVerse.Parameters.Add(parmVerseID)

        With parmVerse
            .ParameterName = "inVerse"
            .OleDbType = OleDb.OleDbType.VarChar
            .Value = Verse
        End With
        dbcmdEditVerse.Parameters.Add(parmVerse)

        With parmVersePY
            .ParameterName = "inVersePY"
            .OleDbType = OleDb.OleDbType.VarChar
            .Value = VersePY
        End With
        dbcmdEditVerse.Parameters.Add(parmVersePY)

        ' An empty VersePY runs only procUpdateVerse; this is also the branch taken when both
        ' texts are empty.
        If VersePY = "" Then
            dbcmdEditVerse.CommandText = "EXECUTE procUpdateVerse"
            dbConnection.Open()
            dbcmdEditVerse.ExecuteNonQuery()
            dbConnection.Close()
            Exit Sub
        End If

        ' This is reached only with a non-empty VersePY, so an empty Verse here runs only
        ' procUpdateVersePY.
        If Verse = "" Then
            dbcmdEditVerse.CommandText = "EXECUTE procUpdateVersePY"
            dbConnection.Open()
            dbcmdEditVerse.ExecuteNonQuery()
            dbConnection.Close()
            Exit Sub
        End If

        ' With both texts present, the same command is reused with only CommandText changed, and
        ' the connection is reopened for each procedure.
        If VersePY <> "" And Verse <> "" Then
            dbcmdEditVerse.CommandText = "EXECUTE procUpdateVerse"
            dbConnection.Open()
            dbcmdEditVerse.ExecuteNonQuery()
            dbConnection.Close()

            dbcmdEditVerse.CommandText = "EXECUTE procUpdateVersePY"
            dbConnection.Open()
            dbcmdEditVerse.ExecuteNonQuery()
            dbConnection.Close()
        End If

    End Sub

    ''' <summary>
    ''' Deletes the row whose integer key, the ID column, is passed as inID.
    ''' </summary>
    Public Sub VersesDeleteItem(ByVal ID As Integer)

        Dim dbcmdDeleteVerse As New OleDb.OleDbCommand
        Dim dbConnection As OleDb.OleDbConnection
        Dim parmID As New OleDb.OleDbParameter

        dbConnection = New OleDb.OleDbConnection(connectionString)
        dbcmdDeleteVerse.Connection = dbConnection

        With parmID
            .ParameterName = "inID"
            ' Unlike the other methods, the key is sent as an Integer parameter rather than
            ' VarChar.
            .OleDbType = OleDb.OleDbType.Integer
            .Value = ID
        End With
        dbcmdDeleteVerse.Parameters.Add(parmID)

        dbcmdDeleteVerse.CommandText = "EXECUTE procVersesDeleteItem"

        dbConnection.Open()
        dbcmdDeleteVerse.ExecuteNonQuery()
        dbConnection.Close()

    End Sub

    ''' <summary>
    ''' Looks up verse VNbr of the current book and chapter and stores its Verse and VersePY texts
    ''' in the shared strVerse and strVersePY.
    ''' </summary>
    Public Sub VerseGetItem(ByVal VNbr As Integer)

        Dim strQuery As String
        Dim verseID As String
        Dim dbConnection As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim dbReader As OleDb.OleDbDataReader
        Dim parm As New OleDb.OleDbParameter

        strChapterNr = Browser.ChapterNr.Text

        If Len(strChapterNr) = 1 Then
            strChapterNr = "00" + strChapterNr
        ElseIf Len(strChapterNr) = 2 Then
            strChapterNr = "0" + strChapterNr
        End If

        Dim strVerseNbr As String

        strVerseNbr = Convert.ToString(VNbr)

        If Len(strVerseNbr) = 1 Then
            strVerseNbr = "00" + strVerseNbr
        ElseIf Len(strVerseNbr) = 2 Then
            strVerseNbr = "0" + strVerseNbr
        End If

        ' The ID is built the same way as in VerseUpdateItem, so both methods address the same row
        ' for the same inputs.
        verseID = strBookNr + strChapterNr + strVerseNbr

        strQuery = "SELECT VerseID, Verse, VersePY FROM CUVPY WHERE VerseID=?"

        cmd = New OleDb.OleDbCommand(strQuery)
        With parm
            .ParameterName = "inVerseID"
            .OleDbType = OleDb.OleDbType.VarChar
            .Value = verseID
        End With
        cmd.Parameters.Add(parm)
        dbConnection = New OleDb.OleDbConnection(connectionString)

        Try
            dbConnection.Open()
            cmd.Connection = dbConnection
            dbReader = cmd.ExecuteReader(CommandBehavior.SingleResult)

            ' When no row matches, the GetString calls throw; the catch then closes the connection
            ' and shows the message, and strVerse and strVersePY keep their earlier values.
            dbReader.Read()

            strVerse = dbReader.GetString(1)
            strVersePY = dbReader.GetString(2)

            dbConnection.Close()
        Catch ex As Exception
            dbConnection.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This is the same lookup as VerseGetItem but takes a complete VerseID, so it neither reads
    ''' the Browser chapter nor changes strChapterNr.
    ''' </summary>
    Public Sub VerseIDGetItem(ByVal VerseID As String)

        Dim strQuery As String
        Dim strVerseID As String
        Dim dbConnection As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim dbReader As OleDb.OleDbDataReader
        Dim parm As New OleDb.OleDbParameter

        strVerseID = VerseID

        strQuery = "SELECT VerseID, Verse, VersePY FROM CUVPY WHERE VerseID=?"

        cmd = New OleDb.OleDbCommand(strQuery)
        With parm
            .ParameterName = "inVerseID"
            .OleDbType = OleDb.OleDbType.VarChar
            .Value = strVerseID
        End With
        cmd.Parameters.Add(parm)
        dbConnection = New OleDb.OleDbConnection(connectionString)

        Try
            dbConnection.Open()
            cmd.Connection = dbConnection
            dbReader = cmd.ExecuteReader(CommandBehavior.SingleResult)

            dbReader.Read()

            strVerse = dbReader.GetString(1)
            strVersePY = dbReader.GetString(2)

            dbConnection.Close()
        Catch ex As Exception
            dbConnection.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes strIDVerse and strIDVersePY to the row with this VerseID, choosing procedures by
    ''' which text is empty, with the same rules and parameter order as VerseUpdateItem.
    ''' </summary>
    Public Sub VerseIDUpdate(ByVal TableName As String, ByVal VerseID As String)

        Dim dbcmdEditVerse As New OleDb.OleDbCommand
        Dim dbConnection As OleDb.OleDbConnection
        Dim strVerseID As String
        Dim parmVerseID As New OleDb.OleDbParameter
        Dim parmVerseIDCUV As New OleDb.OleDbParameter
        Dim parmVerseIDPY As New OleDb.OleDbParameter

        dbConnection = New OleDb.OleDbConnection(connectionString)
        dbcmdEditVerse.Connection = dbConnection

        strVerseID = VerseID
        Dim verseC As String
        verseC = strIDVerse
        Dim verseP As String
        verseP = strIDVersePY

        With parmVerseID
            .ParameterName = "inVerseID"
            .OleDbType = OleDb.OleDbType.VarChar
            .Value = strVerseID
        End With
        dbcmdEditVerse.Parameters.Add(parmVerseID)

        With parmVerseIDCUV
            .ParameterName = "inVerse"
            .OleDbType = OleDb.OleDbType.VarChar
            .Value = verseC
        End With
        dbcmdEditVerse.Parameters.Add(parmVerseIDCUV)

        With parmVerseIDPY
            .ParameterName = "inVersePY"
            .OleDbType = OleDb.OleDbType.VarChar
            .Value = verseP
        End With
        dbcmdEditVerse.Parameters.Add(parmVerseIDPY)

        If verseP = "" Then
            dbcmdEditVerse.CommandText = "EXECUTE procUpdateVerse"
            dbConnection.Open()
            dbcmdEditVerse.ExecuteNonQuery()
            dbConnection.Close()
            Exit Sub
        End If

        If verseC = "" Then
            dbcmdEditVerse.CommandText = "EXECUTE procUpdateVersePY"
            dbConnection.Open()
            dbcmdEditVerse.ExecuteNonQuery()
            dbConnection.Close()
            Exit Sub
        End If

        If verseP <> "" And verseC <> "" Then
            dbcmdEditVerse.CommandText = "EXECUTE procUpdateVerse"
            dbConnection.Open()
            dbcmdEditVerse.ExecuteNonQuery()
            dbConnection.Close()

            dbcmdEditVerse.CommandText = "EXECUTE procUpdateVersePY"
            dbConnection.Open()
            dbcmdEditVerse.ExecuteNonQuery()
            dbConnection.Close()
        End If

    End Sub

    ''' <summary>
    ''' Returns the CUVPY rows whose Verse and/or VersePY contain the search strings. Which columns
    ''' are filtered depends on whether the Browser txtCW and txtPY boxes are empty, while the
    ''' searched strings come from VerseSeek and VerseSeekPY.
    ''' </summary>
    Public Function VerseSearch(ByVal VerseSeek As String, ByVal VerseSeekPY As String) As DataSet

        Dim sqlCmd As String
        Dim dbConnection As OleDb.OleDbConnection
        Dim dbVerseDataset As OleDb.OleDbDataAdapter
        Dim dsVerse As DataSet
        Dim seekValues As New List(Of String)

        sqlCmd = ""

        ' InStr gives 0 when the text is absent, so > 0 keeps rows that contain it; a Nothing
        ' argument is searched as "".
        If Browser.txtCW.Text <> "" And Browser.txtPY.Text = "" Then
            sqlCmd = "SELECT * FROM CUVPY WHERE  InStr(1, Verse, ?) > 0"
            seekValues.Add(If(VerseSeek, ""))
        ElseIf Browser.txtCW.Text = "" And Browser.txtPY.Text <> "" Then
            sqlCmd = "SELECT * FROM CUVPY WHERE  InStr(1, VersePY, ?) > 0"
            seekValues.Add(If(VerseSeekPY, ""))
        ElseIf Browser.txtCW.Text <> "" And Browser.txtPY.Text <> "" Then
            ' With both boxes filled, a row must contain both strings.
            sqlCmd = "SELECT * FROM CUVPY WHERE  InStr(1, Verse, ?) > 0" & " AND InStr(1, VersePY, ?) > 0"
            seekValues.Add(If(VerseSeek, ""))
            seekValues.Add(If(VerseSeekPY, ""))
        End If

        dbConnection = New OleDb.OleDbConnection(connectionString)
        dbVerseDataset = New OleDb.OleDbDataAdapter(sqlCmd, dbConnection)
        ' Values are added in the same order as the ? placeholders, since OLE DB binds them by
        ' position.
        For Each seekValue As String In seekValues
            dbVerseDataset.SelectCommand.Parameters.AddWithValue("?", seekValue)
        Next

        dsVerse = New DataSet()
        dbVerseDataset.Fill(dsVerse, "CUVPY")

        ' The row count is published in the shared countTable so callers can read it without the
        ' DataSet.
        countTable = dsVerse.Tables("CUVPY").Rows.Count

        Return dsVerse

    End Function

End Class
