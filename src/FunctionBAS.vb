Imports System.Security.Cryptography
Imports System.Text
Imports ADODB

Module FunctionBAS
    ''' <summary>
    ''' Assigned only in ConnectServer; RecordsetCreator and ExecuteCommand both call it, so
    ''' ConnectServer must succeed first or their calls throw inside their Try blocks.
    ''' </summary>
    Private MF As SiloService.SiloFunctions
    Public LastPage As String = ""
    Public RequestedPage As String = "Login"
    Public IDPerson As Double = 2

    Public conSQL As New ADODB.Connection
    Public ConnectionString As String = My.Settings.ConnectionString

#Region "Server"

    ''' <summary>
    ''' Returns True only when the SiloFunctions instance is constructed without throwing; on
    ''' failure the message goes to the debug output and False is returned.
    ''' </summary>
    Function ConnectServer() As Boolean
        Dim bStatus As Boolean = False
        Try
            MF = New SiloService.SiloFunctions
            bStatus = True
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return bStatus
    End Function

#End Region

#Region "Data"

    ''' <summary>
    ''' Encrypts the SQL, sends it through MF.FetchRecords, decrypts the XML reply and rebuilds a
    ''' recordset from it. An empty reply or any exception returns the unopened Recordset created at
    ''' the start, and a failed XML conversion returns Nothing, so every caller here reads it inside
    ''' its own Try block.
    ''' </summary>
    Function RecordsetCreator(SQL As String) As Recordset
        Dim rs As New Recordset
        Dim sXML As String = ""
        ' The unencrypted text is kept so the debug message shows the statement that failed, not
        ' the Base64 ciphertext.
        Dim PlainSQL As String = SQL

        Try
            SQL = EncryptTripleDES(SQL, "<encryption-key>")
            MF.Timeout = 600000
            sXML = MF.FetchRecords(SQL)

            ' An empty reply is returned before decryption, so no decryption is attempted on it.
            If sXML = "" Then Return rs
            sXML = DecryptTripleDES(sXML, "<encryption-key>")
            rs = RecordsetFromXMLString(sXML)
        Catch ex As Exception
            Debug.Print("Error A-000: " & ex.Message, PlainSQL)
        End Try

        Return rs
    End Function

    ''' <summary>
    ''' Writes the XML into an ADODB Stream and opens a Recordset directly from that stream, so the
    ''' text must be in the XML format ADO persists. On any error nothing is assigned and the
    ''' function returns Nothing.
    ''' </summary>
    Function RecordsetFromXMLString(sXML As String) As ADODB.Recordset
        Try
            Dim stm As New ADODB.Stream
            stm.Open()
            stm.WriteText(sXML)
            ' WriteText leaves the position at the end of the text, so it is rewound before Open
            ' reads it.
            stm.Position = 0

            Dim Data As New Recordset
            Data.Open(stm)
            stm.Close()
            stm = Nothing

            RecordsetFromXMLString = Data
            ' This clears only the local variable; the returned reference still holds the
            ' recordset.
            Data = Nothing
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Function

#End Region

#Region "Conversion"

    ''' <summary>
    ''' Derives the key as the 16-byte MD5 hash of the ASCII bytes of sKey, which TripleDES accepts
    ''' as a two-key key, and uses ECB mode with the provider's default PKCS7 padding. Example: a
    ''' 5-character ASCII input is 5 UTF-8 bytes, padded to one 8-byte block, which gives a
    ''' 12-character Base64 result.
    ''' </summary>
    Function EncryptTripleDES(sIn As String, sKey As String) As String
        Dim DES As New TripleDESCryptoServiceProvider
        Dim hashMD5 As New MD5CryptoServiceProvider
        ' ASCII encoding turns any non-ASCII character in sKey into '?' before hashing, so such
        ' keys hash the same as their '?' forms.
        DES.Key = hashMD5.ComputeHash(ASCIIEncoding.ASCII.GetBytes(sKey))
        DES.Mode = CipherMode.ECB
        Dim DESEncrypter As ICryptoTransform = DES.CreateEncryptor
        Dim Buffer As Byte() = System.Text.Encoding.UTF8.GetBytes(sIn)
        EncryptTripleDES = Convert.ToBase64String(DESEncrypter.TransformFinalBlock(Buffer, 0, Buffer.Length))
    End Function

    ''' <summary>
    ''' Mirrors EncryptTripleDES with the same key derivation and mode, so it can only read text
    ''' produced that way. Input that is not valid Base64, or whose bytes are not a whole number of
    ''' 8-byte blocks, throws here and is caught by the calling function.
    ''' </summary>
    Function DecryptTripleDES(sOut As String, sKey As String) As String
        Dim DES As New TripleDESCryptoServiceProvider
        Dim hashMD5 As New MD5CryptoServiceProvider
        DES.Key = hashMD5.ComputeHash(ASCIIEncoding.ASCII.GetBytes(sKey))
        DES.Mode = CipherMode.ECB
        Dim DESEncrypter As ICryptoTransform = DES.CreateDecryptor
        Dim Buffer As Byte() = Convert.FromBase64String(sOut)
        DecryptTripleDES = Encoding.UTF8.GetString(DESEncrypter.TransformFinalBlock(Buffer, 0, Buffer.Length))
    End Function

#End Region

#Region "Command"
    ''' <summary>
    ''' Sends an encrypted statement and returns the decrypted status. "OK" is returned as it is,
    ''' and so is any status containing "DUPLICATE" in any letter case, for example "Duplicate
    ''' entry". Every other status, and any exception, is returned with the "Error 5532433: "
    ''' prefix, which is how callers can tell failure from success.
    ''' </summary>
    Function ExecuteCommand(SQL As String) As String
        ExecuteCommand = ""
        Dim PlainSQL As String = SQL

        Try
            ' Every "NaN" substring becomes "0", for example "Qty = NaN" becomes "Qty = 0"; this
            ' also applies inside quoted text.
            SQL = SQL.Replace("NaN", "0")

            SQL = EncryptTripleDES(SQL, "<encryption-key>")
            Dim sStatus As String = MF.ExecuteCommand(SQL)
            sStatus = DecryptTripleDES(sStatus, "<encryption-key>")

            ExecuteCommand = sStatus
            If sStatus <> "OK" Then
                If sStatus.ToUpper.Contains("DUPLICATE") = False Then
                    ExecuteCommand = "Error 5532433: " & sStatus
                    Exit Function
                End If
            End If
        Catch ex As Exception
            Debug.Print("Error 5532433: " & ex.Message, PlainSQL)
            ExecuteCommand = "Error 5532433: " & ex.Message
        End Try
    End Function
#End Region

#Region "Grid"

    ''' <summary>
    ''' Escapes single quotes by doubling them, so the result can sit inside a quoted SQL literal.
    ''' It strips or replaces other characters depending on the flags and then trims. Example with
    ''' defaults: " O'Neil &amp; Co? " becomes "O''Neil and Co.". A Nothing input makes Replace
    ''' throw; the empty Catch then returns Nothing.
    ''' </summary>
    Function CleanString(Raw As String, Optional IsMail As Boolean = False, Optional Script As Boolean = False, Optional bCapture As Boolean = False) As String
        CleanString = ""
        Try
            CleanString = Raw
            CleanString = CleanString.Replace("'", "''")
            If Script = False Then CleanString = CleanString.Replace("%", "")
            If Script = False Then CleanString = CleanString.Replace("&", "and")
            If IsMail = False Then CleanString = CleanString.Replace("?", ".")
            CleanString = CleanString.Replace(Chr(34), "")
            If bCapture = True Then CleanString = CleanString.Replace("-", "")

            CleanString = Trim(CleanString)
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Each Define entry is "name:header:width:visible", split on ':', so a header containing ':'
    ''' shifts the later fields. An entry with fewer than four parts throws, and the grid keeps only
    ''' the columns added before it. In that case Tag is not set.
    ''' </summary>
    Sub CreateGrid(dGrid As DataGridView, Define As String(), Optional GridType As String = "")
        dGrid.Rows.Clear()
        dGrid.Columns.Clear()

        With dGrid
            .GridColor = Color.LightGray
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .RowHeadersVisible = False
            .ColumnHeadersVisible = True
            .BackgroundColor = Color.White

            .DefaultCellStyle.BackColor = Color.White
            .DefaultCellStyle.ForeColor = Color.Black
            .DefaultCellStyle.SelectionBackColor = Color.Silver
            .DefaultCellStyle.SelectionForeColor = Color.Black
            .DefaultCellStyle.Font = New Font("Arial", 6.5, FontStyle.Regular, GraphicsUnit.Point, CType(1, Byte))
            .DefaultCellStyle.Padding = New Padding(6, 0, 0, 0)
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            .AlternatingRowsDefaultCellStyle.ForeColor = Color.Black
            .AlternatingRowsDefaultCellStyle.SelectionBackColor = Color.Silver
            .AlternatingRowsDefaultCellStyle.SelectionForeColor = Color.Black
            .AlternatingRowsDefaultCellStyle.Font = New Font("Arial", 6.5, FontStyle.Regular, GraphicsUnit.Point, CType(1, Byte))
            .AlternatingRowsDefaultCellStyle.Padding = New Padding(6, 0, 0, 0)
            .AlternatingRowsDefaultCellStyle.WrapMode = DataGridViewTriState.True

            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .ScrollBars = ScrollBars.Vertical
        End With

        Try
            For Each Item In Define
                Dim Data As String() = Split(Item, ":")

                dGrid.Columns.Add(Data(0), Data(1))

                ' The grid was cleared above, so the column count equals the number of entries
                ' processed. The test is therefore true only for the last definition, which fills
                ' the leftover width and ignores its own width field.
                If dGrid.Columns.Count - 1 = Define.Length - 1 Then
                    dGrid.Columns(dGrid.Columns.Count - 1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                Else
                    dGrid.Columns(dGrid.Columns.Count - 1).Width = Data(2)
                End If

                ' The fourth part is converted from the text "True" or "False"; any other text
                ' throws.
                dGrid.Columns(dGrid.Columns.Count - 1).Visible = Data(3)
            Next

            dGrid.Tag = GridType
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Supplies the Define array for CreateGrid. "Devices" gives a hidden 80-pixel ID column and
    ''' three visible columns, the last of which fills the grid. Any state without a Case returns
    ''' Nothing.
    ''' </summary>
    Function GridDefinitions(State As String) As String()
        Try
            Select Case State
                Case "Devices"
                    GridDefinitions = New String() {
                    "xID:ID:80:False",
                    "xClass:Type of device:250:True",
                    "xBrand:Brand or manufacturer:250:True",
                    "xQty:Number of devices:130:True"}

                Case "Costing"
                    GridDefinitions = New String() {
                    "xID:ID:80:False",
                    "xDescription:I'm paying for ...:200:True",
                    "xOnceOff:Once off cost:90:True",
                    "xRecurring:Recurring cost:90:True"}
            End Select
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Reads every record of the query into a string array and uses the first field as a row key. A
    ''' grid row whose first cell matches is overwritten in place; otherwise the row is appended, or
    ''' inserted at the top when Update is True. Returns True only when the query returned rows and
    ''' the loop finished; any error is swallowed and the result stays False.
    ''' </summary>
    Function PopulateGrid(dGrid As DataGridView, SQL As String, Optional Big As Boolean = False, Optional Literal As Boolean = False, Optional Update As Boolean = False) As Boolean
        PopulateGrid = False

        Try
            Dim rs As Recordset = RecordsetCreator(SQL)
            If rs.EOF = False Then
                Dim tIndex As Integer = 0

                While rs.EOF = False

                    Dim Added As Boolean = False
                    Dim AddItem(rs.Fields.Count - 1) As String
                    For tIndex = 0 To rs.Fields.Count - 1
                        Try
                            AddItem(tIndex) = rs.Fields(tIndex).Value
                            ' Any field whose name contains "TIME", in any letter case, shows only
                            ' the time of day. For example, a value at 14:05:09 is shown as
                            ' "14:05:09".
                            If rs.Fields(tIndex).Name.ToUpper.Contains("TIME") Then AddItem(tIndex) = Format(CDate(rs.Fields(tIndex).Value), "HH:mm:ss")

                            ' Booleans arrive as "True" or "False". "False" shows as "No" only
                            ' when Literal is set, otherwise as a blank; "True" always shows as
                            ' "Yes". A value that cannot convert, such as a database null, throws
                            ' inside the inner Try and leaves that entry Nothing.
                            If AddItem(tIndex) = "False" Then
                                If Literal = True Then
                                    AddItem(tIndex) = "No"
                                Else
                                    AddItem(tIndex) = ""
                                End If
                            End If
                            If AddItem(tIndex) = "True" Then AddItem(tIndex) = "Yes"
                        Catch ex As Exception
                            Debug.Print(ex.Message)
                        End Try
                    Next

                    Dim Index As Integer = 0

                    For Index = 0 To dGrid.RowCount - 1
                        ' Matching on the first cell means records that share a first-field value
                        ' end up in one row, with the last record read winning.
                        If dGrid.Rows(Index).Cells(0).Value = AddItem(0) Then
                            Added = True

                            For tIndex = 0 To rs.Fields.Count - 1
                                ' Cells are addressed by field position, so the grid needs at
                                ' least as many columns as the query has fields.
                                dGrid.Rows(Index).Cells(tIndex).Value = AddItem(tIndex)
                            Next

                            Exit For
                        End If
                    Next

                    If Added = False Then

                        If Update = False Then
                            dGrid.Rows.Add(AddItem)
                            ' Big triples the height of the row just added.
                            If Big = True Then dGrid.Rows(dGrid.RowCount - 1).Height = dGrid.Rows(dGrid.RowCount - 1).Height * 3
                        Else
                            dGrid.Rows.Insert(0, AddItem)
                            If Big = True Then dGrid.Rows(0).Height = dGrid.Rows(0).Height * 3
                        End If
                    End If

                    rs.MoveNext()
                End While
                PopulateGrid = True
            End If

            rs.Close()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Appends the FieldName value of each record to the cell's item list without clearing it
    ''' first, so calling it twice duplicates every entry.
    ''' </summary>
    Sub CreateGridCombo(Target As DataGridViewComboBoxCell, SQL As String, FieldName As String)
        Try
            Dim rs As Recordset = RecordsetCreator(SQL)
            If rs.EOF = False Then
                While rs.EOF = False

                    Target.Items.Add(rs.Fields(FieldName).Value)
                    rs.MoveNext()
                End While
            End If

            rs.Close()
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same loop as CreateGridCombo but for a ComboBox; existing items are kept as well.
    ''' </summary>
    Sub CreateCombo(Target As ComboBox, SQL As String, FieldName As String)
        Try
            Dim rs As Recordset = RecordsetCreator(SQL)
            If rs.EOF = False Then
                While rs.EOF = False

                    Target.Items.Add(rs.Fields(FieldName).Value)
                    rs.MoveNext()
                End While
            End If

            rs.Close()
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' FieldName is the column filtered on and KeyField the column returned. The value comes from
    ''' the first matching record only.
    ''' </summary>
    Public Function RetrieveValue(TableName As String, FieldName As String, KeyField As String, Criteria As String) As String
        Dim sValue As String = ""

        Try
            Criteria = CleanString(Criteria)
            Dim SQL As String = "Select * From " & TableName & " Where " & FieldName & " = '" & Criteria & "'"

            Dim rs As Recordset = RecordsetCreator(SQL)
            If rs.EOF = False Then
                sValue = rs.Fields(KeyField).Value
            End If

            rs.Close()
        Catch ex As Exception
            fNode.Feedback("Error 8091: " & ex.Message)
        End Try

        ' No match, an empty stored value or an error all give "0".
        If sValue = "" Then sValue = "0"
        Return sValue
    End Function

    ''' <summary>
    ''' The date and time formats apply only to the first record. bTime is used only when bDate is
    ''' False, for example giving "dd/MM/yyyy HH:mm:ss" instead of just the date.
    ''' </summary>
    Function RetrieveData(SQL As String, FieldName As String, Optional bDate As Boolean = False, Optional bTime As Boolean = False) As String
        Dim sData As String = ""

        Try
            Dim rs As Recordset = RecordsetCreator(SQL)
            If rs.EOF = False Then
                If bDate = True Then
                    sData = Format(CDate(rs.Fields(FieldName).Value), "dd/MM/yyyy")
                Else
                    If bTime = True Then
                        sData = Format(CDate(rs.Fields(FieldName).Value), "dd/MM/yyyy HH:mm:ss")
                    Else
                        sData = rs.Fields(FieldName).Value
                    End If
                End If
            End If

            rs.Close()
        Catch ex As Exception
            fNode.Feedback("Error 8091: " & ex.Message)
        End Try

        ' Assigning 0 to a String stores "0", so an empty result matches RetrieveValue's default.
        If sData = "" Then sData = 0
        ' DoEvents processes pending window messages before returning, so the UI stays responsive
        ' between repeated lookups.
        Application.DoEvents()
        Return sData
    End Function

    ''' <summary>
    ''' Looks up a row and, if none exists, inserts one with only FieldName set, then queries again
    ''' to read KeyField from the new row. Unlike RetrieveValue, it returns "" rather than "0" when
    ''' the cleaned criteria are empty or an error occurs.
    ''' </summary>
    Public Function RetrieveValueWithInput(TableName As String, FieldName As String, KeyField As String, Criteria As String) As String
        Dim sValue As String = ""

        Try
            Criteria = CleanString(Criteria)
            If Criteria <> "" Then
                Dim SQL As String = "Select * From " & TableName & " Where " & FieldName & " = '" & Criteria & "'"

                Dim rs As Recordset = RecordsetCreator(SQL)
                If rs.EOF Then
                    ' The status string from ExecuteCommand is not checked. If the insert fails,
                    ' the second query is still at EOF and reading KeyField throws into the Catch
                    ' below.
                    ExecuteCommand("Insert Into " & TableName & " (" & FieldName & ") Values ('" & Criteria & "')")
                    rs = RecordsetCreator(SQL)
                End If

                sValue = rs.Fields(KeyField).Value
                rs.Close()
            End If

        Catch ex As Exception
            fNode.Feedback("Error F-300: " & ex.Message)
        End Try

        Return sValue
    End Function

End Module
