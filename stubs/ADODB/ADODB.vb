' Stand-in for the ADODB COM library (Microsoft ActiveX Data Objects), which cannot be had here.
' It holds only the members the program calls: a Connection that is only constructed, a Stream
' that carries text, and a Recordset that opens ADO's persisted XML rowset format from that Stream.

Imports System.Globalization

''' <summary>
''' Connection has no members here, while ADO's Connection can open, execute and close, so code
''' using this stub can only construct it.
''' </summary>
Public Class Connection
End Class

Public Class Stream
    Friend Text As New Text.StringBuilder

    Public Property Position As Integer

    Public Sub Open()
        Text.Clear()
        Position = 0
    End Sub

    Public Sub WriteText(Data As String)
        Text.Append(Data)
        Position = Text.Length
    End Sub

    ''' <summary>
    ''' Close does nothing in this stub, so the text stays readable afterwards, unlike ADO, where a
    ''' closed Stream rejects further use.
    ''' </summary>
    Public Sub Close()
    End Sub
End Class

Public Class Recordset
    Private Const Closed As String = "Operation is not allowed when the object is closed."
    Private Shared ReadOnly S As XNamespace = "uuid:BDC6E3F0-6DA3-11d1-A2A3-00AA00C14882"
    Private Shared ReadOnly DT As XNamespace = "uuid:C2F41010-65B3-11d1-A29F-00AA00C14882"
    Private Shared ReadOnly RS As XNamespace = "urn:schemas-microsoft-com:rowset"

    Private Columns As List(Of Column)
    Private Rows As List(Of XElement)
    Private Current As Integer

    Private Class Column
        Public Attribute As String
        Public Name As String
        Public Type As String
    End Class

    ''' <summary>
    ''' Reads the rowset from a Stream, from its Position on: the s:Schema gives each column (its
    ''' real name in rs:name where the attribute name differs) and its dt:type; rs:data gives one
    ''' z:row per row.
    ''' </summary>
    Public Sub Open(Source As Object)
        Dim Data = CType(Source, Stream)
        Dim Xml = XDocument.Parse(Data.Text.ToString(Data.Position, Data.Text.Length - Data.Position))
        Columns = New List(Of Column)
        For Each Attribute In Xml.Root.Element(S + "Schema").Descendants(S + "AttributeType")
            Dim DataType = Attribute.Element(S + "datatype")
            Columns.Add(New Column With {
                .Attribute = Attribute.Attribute("name").Value,
                .Name = If(Attribute.Attribute(RS + "name")?.Value, Attribute.Attribute("name").Value),
                .Type = If(DataType?.Attribute(DT + "type")?.Value, "string")})
        Next
        Rows = Xml.Root.Element(RS + "data").Elements().ToList()
        Current = 0
    End Sub

    Public ReadOnly Property EOF As Boolean
        Get
            If Rows Is Nothing Then Throw New InvalidOperationException(Closed)
            Return Current >= Rows.Count
        End Get
    End Property

    Public Sub MoveNext()
        If EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
        Current += 1
    End Sub

    Public Sub Close()
        If Rows Is Nothing Then Throw New InvalidOperationException(Closed)
        Rows = Nothing
        Columns = Nothing
    End Sub

    Public ReadOnly Property Fields As Fields
        Get
            If Rows Is Nothing Then Throw New InvalidOperationException(Closed)
            Dim Items As New List(Of Field)
            For Each Column In Columns
                Dim Text = If(Current < Rows.Count, Rows(Current).Attribute(Column.Attribute)?.Value, Nothing)
                Items.Add(New Field(Column.Name, If(Text Is Nothing, DBNull.Value, Convert(Text, Column.Type))))
            Next
            Return New Fields(Items)
        End Get
    End Property

    Private Shared Function Convert(Text As String, Type As String) As Object
        Dim Culture = CultureInfo.InvariantCulture
        Select Case Type.ToLowerInvariant()
            Case "int", "i4" : Return Integer.Parse(Text, Culture)
            Case "i8" : Return Long.Parse(Text, Culture)
            Case "float", "r8" : Return Double.Parse(Text, NumberStyles.Float, Culture)
            Case "number" : Return Decimal.Parse(Text, NumberStyles.Float, Culture)
            Case "boolean" : Return Text = "1" OrElse Text.Equals("true", StringComparison.OrdinalIgnoreCase)
            Case "datetime" : Return DateTime.Parse(Text, Culture)
            ' Types not listed, such as i2 or ui1, come back as strings here, whereas ADO gives
            ' numeric values for them.
            Case Else : Return Text
        End Select
    End Function
End Class

Public Class Fields
    Private ReadOnly Items As List(Of Field)

    Friend Sub New(Items As List(Of Field))
        Me.Items = Items
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return Items.Count
        End Get
    End Property

    ''' <summary>By position, or by name without regard to case, as in ADO.</summary>
    Default Public ReadOnly Property Item(Index As Object) As Field
        Get
            If TypeOf Index Is String Then
                Dim Found = Items.Find(Function(F) String.Equals(F.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                If Found IsNot Nothing Then Return Found
            ElseIf CInt(Index) >= 0 AndAlso CInt(Index) < Items.Count Then
                Return Items(CInt(Index))
            End If
            Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal.")
        End Get
    End Property
End Class

Public Class Field
    Public ReadOnly Property Name As String
    Public ReadOnly Property Value As Object

    Friend Sub New(Name As String, Value As Object)
        Me.Name = Name
        Me.Value = Value
    End Sub
End Class
