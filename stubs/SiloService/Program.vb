' Stand-in for the SiloFunctions SOAP web service, which is the maker's and cannot be had here.
' It answers the SOAP 1.1 calls FetchRecords(SQL) and ExecuteCommand(SQL) that ActiveAPI's proxies
' send, decrypting the SQL with the same TripleDES scheme and key, running it on a SQLite database
' file and answering encrypted: a query's rows as ADO's persisted XML rowset, a statement's "OK" or
' the database's error text.
'
' Usage: mono SiloService.exe <database file> [listener prefix, default http://localhost:50731/]

Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml
Imports Mono.Data.Sqlite

Module Program
    Private Const Key As String = "<encryption-key>"
    Private ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private ReadOnly Tempuri As XNamespace = "http://tempuri.org/"
    Private ConnectionString As String

    Function Main(Args As String()) As Integer
        If Args.Length < 1 Then
            Console.Error.WriteLine("Usage: SiloService.exe <database file> [listener prefix]")
            Return 2
        End If
        Dim IsNew = Not File.Exists(Args(0))
        ConnectionString = "Data Source=" & Args(0) & ";Version=3"
        If IsNew Then Execute(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schema.sql")))

        Dim Listener As New HttpListener
        Listener.Prefixes.Add(If(Args.Length > 1, Args(1), "http://localhost:50731/"))
        Listener.Start()
        Console.WriteLine("SiloFunctions stand-in on " & Listener.Prefixes.First() & " with " & Args(0))
        Do
            Dim Context = Listener.GetContext()
            Try
                Answer(Context)
            Catch ex As Exception
                Console.WriteLine("Unanswered: " & ex.Message)
            End Try
        Loop
    End Function

    Private Sub Answer(Context As HttpListenerContext)
        Dim Request As XElement
        Using Reader As New StreamReader(Context.Request.InputStream)
            Request = XDocument.Parse(Reader.ReadToEnd()).Root.Element(Soap + "Body").Elements().First()
        End Using
        Dim Operation = Request.Name.LocalName
        Dim Body As XElement
        Try
            Dim SQL = Translate(DecryptTripleDES(Request.Element(Tempuri + "SQL").Value))
            Console.WriteLine(Operation & ": " & SQL)
            Dim Result As String
            Select Case Operation
                Case "FetchRecords" : Result = Rowset(SQL)
                Case "ExecuteCommand" : Result = Execute(SQL)
                Case Else : Throw New NotSupportedException("The stand-in does not answer " & Operation)
            End Select
            Body = New XElement(Tempuri + (Operation & "Response"), New XElement(Tempuri + (Operation & "Result"), EncryptTripleDES(Result)))
        Catch ex As Exception
            Console.WriteLine(Operation & " failed: " & ex.Message)
            Context.Response.StatusCode = 500
            Body = New XElement(Soap + "Fault", New XElement("faultcode", "soap:Server"), New XElement("faultstring", ex.Message))
        End Try
        Dim Envelope As New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Soap), New XElement(Soap + "Body", Body))
        Dim Bytes = Encoding.UTF8.GetBytes(New XDeclaration("1.0", "utf-8", Nothing).ToString() & Envelope.ToString(SaveOptions.DisableFormatting))
        Context.Response.ContentType = "text/xml; charset=utf-8"
        Context.Response.ContentLength64 = Bytes.Length
        Context.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
        Context.Response.Close()
    End Sub

    ''' <summary>
    ''' The program's SQL is SQL Server's: SELECT TOP n becomes a LIMIT, and GETDATE() the local
    ''' date and time. Nothing else is changed.
    ''' </summary>
    Function Translate(SQL As String) As String
        ' Only a TOP followed by a bare number at the very start of the statement is rewritten,
        ' with the rest of the statement moved ahead of LIMIT. SQL Server also accepts TOP (n),
        ' TOP n PERCENT and a TOP inside a subquery; here those reach SQLite unchanged, and SQLite
        ' has no TOP.
        SQL = Regex.Replace(SQL, "^\s*SELECT\s+TOP\s+(\d+)\s+(.*?)\s*$", "SELECT $2 LIMIT $1", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        ' Here GETDATE() becomes SQLite text of the form YYYY-MM-DD HH:MM:SS, whole seconds only,
        ' where SQL Server's GETDATE() gives a datetime value that carries milliseconds.
        Return Regex.Replace(SQL, "GETDATE\(\)", "datetime('now', 'localtime')", RegexOptions.IgnoreCase)
    End Function

    Function Execute(SQL As String) As String
        Try
            Using Connection As New SqliteConnection(ConnectionString), Command As New SqliteCommand(SQL, Connection)
                Connection.Open()
                Command.ExecuteNonQuery()
            End Using
            Return "OK"
        Catch ex As SqliteException
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' The rows in ADO's persisted XML format: each column's dt:type comes from its declared type,
    ''' a name that is no XML name is carried in rs:name, and a NULL is left out of its row.
    ''' </summary>
    Function Rowset(SQL As String) As String
        Dim S As XNamespace = "uuid:BDC6E3F0-6DA3-11d1-A2A3-00AA00C14882"
        Dim DT As XNamespace = "uuid:C2F41010-65B3-11d1-A29F-00AA00C14882"
        Dim RS As XNamespace = "urn:schemas-microsoft-com:rowset"
        Dim Z As XNamespace = "#RowsetSchema"
        Using Connection As New SqliteConnection(ConnectionString), Command As New SqliteCommand(SQL, Connection)
            Connection.Open()
            Using Reader = Command.ExecuteReader()
                Dim Names As New List(Of String)
                Dim Types As New List(Of String)
                Dim Row As New XElement(S + "ElementType", New XAttribute("name", "row"), New XAttribute("content", "eltOnly"))
                For Index = 0 To Reader.FieldCount - 1
                    Dim Name = Reader.GetName(Index)
                    Dim Attribute = Name
                    Try
                        XmlConvert.VerifyNCName(Name)
                    Catch ex As XmlException
                        Attribute = "c" & Index
                    End Try
                    Names.Add(Attribute)
                    Types.Add(DataType(Reader.GetFieldType(Index)))
                    Row.Add(New XElement(S + "AttributeType", New XAttribute("name", Attribute),
                        If(Attribute = Name, Nothing, New XAttribute(RS + "name", Name)),
                        New XAttribute(RS + "number", Index + 1),
                        New XElement(S + "datatype", New XAttribute(DT + "type", Types(Index)))))
                Next
                Row.Add(New XElement(S + "extends", New XAttribute("type", "rs:rowbase")))
                Dim Data As New XElement(RS + "data")
                While Reader.Read()
                    Dim Item As New XElement(Z + "row")
                    For Index = 0 To Reader.FieldCount - 1
                        If Not Reader.IsDBNull(Index) Then Item.Add(New XAttribute(Names(Index), Text(Reader.GetValue(Index))))
                    Next
                    Data.Add(Item)
                End While
                Return New XElement("xml",
                    New XAttribute(XNamespace.Xmlns + "s", S), New XAttribute(XNamespace.Xmlns + "dt", DT),
                    New XAttribute(XNamespace.Xmlns + "rs", RS), New XAttribute(XNamespace.Xmlns + "z", Z),
                    New XElement(S + "Schema", New XAttribute("id", "RowsetSchema"), Row), Data).ToString()
            End Using
        End Using
    End Function

    Private Function DataType(Type As Type) As String
        Select Case Type
            Case GetType(Long) : Return "i8"
            Case GetType(Integer), GetType(Short), GetType(Byte) : Return "int"
            Case GetType(Double), GetType(Single) : Return "float"
            Case GetType(Decimal) : Return "number"
            Case GetType(Boolean) : Return "boolean"
            Case GetType(DateTime) : Return "dateTime"
            Case Else : Return "string"
        End Select
    End Function

    Private Function Text(Value As Object) As String
        Select Case True
            Case TypeOf Value Is DateTime : Return CDate(Value).ToString("yyyy-MM-ddTHH:mm:ss")
            Case TypeOf Value Is Boolean : Return If(CBool(Value), "1", "0")
            Case Else : Return Convert.ToString(Value, Globalization.CultureInfo.InvariantCulture)
        End Select
    End Function

    Private Function EncryptTripleDES(Plain As String) As String
        Using DES = TripleDESFor(Key), Encryptor = DES.CreateEncryptor()
            Dim Buffer = Encoding.UTF8.GetBytes(Plain)
            Return Convert.ToBase64String(Encryptor.TransformFinalBlock(Buffer, 0, Buffer.Length))
        End Using
    End Function

    Private Function DecryptTripleDES(Cipher As String) As String
        Using DES = TripleDESFor(Key), Decryptor = DES.CreateDecryptor()
            Dim Buffer = Convert.FromBase64String(Cipher)
            Return Encoding.UTF8.GetString(Decryptor.TransformFinalBlock(Buffer, 0, Buffer.Length))
        End Using
    End Function

    ''' <summary>The scheme FunctionBAS uses: the key is the MD5 hash of the key text, in ECB mode.</summary>
    Private Function TripleDESFor(KeyText As String) As TripleDES
        Dim DES = TripleDES.Create()
        Using MD5Hash = MD5.Create()
            DES.Key = MD5Hash.ComputeHash(Encoding.ASCII.GetBytes(KeyText))
        End Using
        DES.Mode = CipherMode.ECB
        Return DES
    End Function
End Module
