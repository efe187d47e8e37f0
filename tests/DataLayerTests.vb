Imports Xunit

''' <summary>FunctionBAS as the program calls it, through the SOAP proxy to the SiloFunctions stand-in.</summary>
<Collection("Stand-ins")>
Public Class DataLayerTests
    Private ReadOnly Data As DataLayer

    Public Sub New(Data As DataLayer)
        Me.Data = Data
        Data.Reset()
        Assert.True(ConnectServer())
    End Sub

    ''' <summary>CallRoutine's Done check: the key of the matching row, else "0".</summary>
    <Fact>
    Sub RetrieveValueReturnsTheKeyOfTheMatchingRowElseZero()
        Data.Execute("INSERT INTO API (Batch, Done, Client, ClientCode) VALUES (@p0, @p1, @p2, @p3)", 2, 0, "Client A", "A")
        ' The only row has Done 0, so the lookup on Done = 1 finds nothing. Once Client B's row
        ' with Done 1 is added, the answer is that row's IDKey as text.
        Assert.Equal("0", RetrieveValue("API", "Done", "IDKey", 1))
        Data.Execute("INSERT INTO API (Batch, Done, Client, ClientCode) VALUES (@p0, @p1, @p2, @p3)", 2, 1, "Client B", "B")
        Dim Key = Data.Rows("SELECT IDKey FROM API WHERE ClientCode = @p0", "B")(0)("IDKey")
        Assert.Equal(Key.ToString(), RetrieveValue("API", "Done", "IDKey", 1))
    End Sub

    <Fact>
    Sub ExecuteCommandAnswersOKElseTheDatabaseError()
        Assert.Equal("OK", ExecuteCommand("Insert Into ImportClientCodes (client_id, client_name) Values ('c-1', 'Client One')"))
        Assert.Equal("Client One", Data.Rows("SELECT client_name FROM ImportClientCodes")(0)("client_name"))
        Assert.Equal("OK", ExecuteCommand("Insert Into ImportClientCodes (client_id, client_name) Values ('c-2', 'Société Générale')"))
        Assert.Equal("Société Générale", Data.Rows("SELECT client_name FROM ImportClientCodes WHERE client_id = @p0", "c-2")(0)("client_name"))
        Assert.Equal("Société Générale", RetrieveValue("ImportClientCodes", "client_id", "client_name", "c-2"))
        Assert.StartsWith("Error 5532433: ", ExecuteCommand("Insert Into NoSuchTable (x) Values (1)"))
    End Sub
End Class
