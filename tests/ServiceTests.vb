Imports Xunit

''' <summary>Each call of EWS.Service, as a caller uses it, against the stand-in service.</summary>
<Collection("FENBEDOR_WS")>
Public Class ServiceTests

    Private ReadOnly standIn As StandIn
    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so every test gets its own proxy. The StandIn
    ''' fixture is shared, and the proxy is pointed at it on port 8091.
    ''' </summary>
    Private ReadOnly ws As New EWS.Service With {.Url = StandIn.ServiceUrl}

    Public Sub New(ByVal standIn As StandIn)
        Me.standIn = standIn
    End Sub

    ''' <summary>A DataSet of two tables holding count rows between them.</summary>
    Private Shared Function Rows(ByVal count As Integer) As DataSet
        Dim ds As New DataSet()
        ds.Tables.Add("A").Columns.Add("NO", GetType(Integer))
        ds.Tables.Add("B").Columns.Add("NO", GetType(Integer))
        For i As Integer = 1 To count
            ds.Tables(i Mod 2).Rows.Add(i)
        Next
        Return ds
    End Function

    <Fact>
    Public Sub Reports()
        ws.RaporCrystal("Sevk", "@NO", "DEPO", 2, New Object() {7, "A"})
        standIn.WaitFor("Sevk|@NO|DEPO|2|7,A")
        Assert.Equal("Fatura|@NO,@TARIH|LPT1|1|8,x", ws.RaporCrystal_2("Fatura", "@NO,@TARIH", "LPT1", 1, New Object() {8, "x"}))
        ' The empty parameter list and the empty object array each become an empty part, which
        ' gives "||" and the trailing "|".
        Assert.Equal("3|Irsaliye||P|4|", ws.RaporCrystal1(Rows(3), "Irsaliye", "", "P", 4, New Object() {}))
        Assert.True(ws.DenemeRapor())
    End Sub

    <Fact>
    Public Sub Records()
        Dim read As DataTable = ws.Kayit_Oku("sp_Stok", "@KOD,@DEPO", New Object() {"K1", 3}).Tables("sp_Stok")
        ' The rows follow the order of the comma-separated names. The integer 3 comes back as the
        ' string "3", because the Value column is a string column.
        Assert.Equal(New String() {"@KOD=K1", "@DEPO=3"}, read.Rows.Cast(Of DataRow)().Select(Function(r) r(0) & "=" & r(1)).ToArray())
        Dim written As DataTable = ws.Kayit_EkleGuncelleSil("sp_Sil", "@ID", New Object() {5}).Tables("sp_Sil")
        Assert.Equal("5", written.Rows(0)("Value"))
    End Sub

    <Fact>
    Public Sub WarehouseTransfers()
        Assert.Equal("sp_Sevk|2|True", ws.DepoSevkEKLStokHarKaydet("sp_Sevk", Rows(2), True))
        Assert.Equal("1|2|3", ws.DepoSevkOnay(Rows(1), Rows(2), Rows(3)))
        Assert.Equal("3|2|1|False", ws.DepoSevkOnayi(Rows(3), Rows(2), Rows(1), False))
        ' Rows(0) holds no rows, so it arrives as 0.
        Assert.Equal("4|0", ws.DepoSevkTeslimAl(Rows(4), Rows(0)))
        Assert.Equal("sp_Teslim|1|5", ws.DepoSevkTeslimAl_1("sp_Teslim", Rows(1), Rows(5)))
    End Sub

    <Fact>
    Public Sub OrderStatus()
        Assert.Equal("6", ws.SiparisAracDurumGuncelle(Rows(6)))
    End Sub

    <Fact>
    Public Sub StockCount()
        Assert.Equal("2|7", ws.SayimEKLKaydet(Rows(2), Rows(7)))
    End Sub

    <Fact>
    Public Sub Production()
        Assert.Equal("1|2|3|4", ws.Uretim(Rows(1), Rows(2), Rows(3), Rows(4)))
        Assert.Equal("4|3|2|1", ws.Uretim_1(Rows(4), Rows(3), Rows(2), Rows(1)))
    End Sub

    <Fact>
    Public Sub Waybills()
        Assert.Equal("sp_Irs|2|1", ws.SiparisIrsaliyeKaydet("sp_Irs", Rows(2), Rows(1)))
        Assert.Equal("1|2|3", ws.SiparisIrsaliyeKaydet_2(Rows(1), Rows(2), Rows(3)))
        Assert.Equal("3|1|2", ws.SiparisIrsaliyeSilSatirBazinda(Rows(3), Rows(1), Rows(2)))
        Assert.Equal("2|5", ws.SiparisIrsaliyeSil(Rows(2), Rows(5)))
        Assert.Equal("1|1|True", ws.IrsaliyeKaydet(Rows(1), Rows(1), True))
        Assert.Equal("3|IHR|42|7", ws.IhracatIrsaliyeSiparisGuncelle(Rows(3), "IHR", 42, 7))
    End Sub

    <Fact>
    Public Sub Mail()
        Assert.True(ws.MailGonder("depo@fenbedor", New String() {"a@fenbedor", "b@fenbedor"}, "Sayim", "", New String() {}))
        ' The recipients array was joined with commas before printing. Waiting on this line shows
        ' that it arrived as one string.
        standIn.WaitFor("Mail from depo@fenbedor to a@fenbedor,b@fenbedor: Sayim")
        Assert.True(ws.MailGonder_2("depo@fenbedor", "c@fenbedor", "Sevk", "", Nothing))
        Assert.False(ws.MailGonder_2("depo@fenbedor", "", "Bos", "", Nothing))
    End Sub

    <Fact>
    Public Sub UpdateInfoAndSettings()
        ' The served FENBEDOR.exe has version 1.0.0, so 0.9.0 is older and an update is available.
        ' At 1.0.0 the versions are equal, which is not newer, so no update is available.
        Dim older As EWS.UpdateInfo = ws.GetUpdateInfo("FENBEDOR", "WinCE", "ARM", 0, 9, 0)
        Assert.True(older.IsAvailable)
        Assert.Equal("1.0.0", older.newVersion)
        ' "Update/" is resolved against the request URL .../FENBEDOR_WS/Service.asmx, which gives
        ' .../FENBEDOR_WS/Update/.
        Assert.Equal("http://127.0.0.1:8091/FENBEDOR_WS/Update/FENBEDOR.exe", older.Url)
        Assert.False(ws.GetUpdateInfo("FENBEDOR", "WinCE", "ARM", 1, 0, 0).IsAvailable)
        Assert.Equal("http://127.0.0.1:8091/FENBEDOR_WS/SatisRapor/", ws.SatisRaporUrl())
    End Sub

    <Fact>
    Public Sub ServerTime()
        ' The two-minute window allows for the service and the test reading the clock at different
        ' moments.
        Assert.InRange(ws.ServerSaati(), Now.AddMinutes(-1), Now.AddMinutes(1))
    End Sub

    <Fact>
    Public Sub Upload()
        Dim content As Byte() = {0, 1, 2, 250, 255}
        ' "Uploads" is combined with the request path /FENBEDOR_WS/Service.asmx. Reading the file
        ' back over HTTP checks that the bytes, including 250 and 255, survive the SOAP transfer
        ' and the host.
        Dim url As String = ws.UploadFile("Uploads", "sayim.bin", content)
        Assert.Equal("http://127.0.0.1:8091/FENBEDOR_WS/Uploads/sayim.bin", url)
        Assert.Equal(content, New Net.WebClient().DownloadData(url))
    End Sub

    <Fact>
    Public Sub BeginAndEndReachTheSameCall()
        ' The proxy's Begin and End pair reaches the same web method. With no callback and no
        ' state, End blocks until the answer has come back.
        Assert.Equal("5|6", ws.EndSayimEKLKaydet(ws.BeginSayimEKLKaydet(Rows(5), Rows(6), Nothing, Nothing)))
    End Sub

End Class
