' Stand-in for the FENBEDOR web service, whose application server and business database can't
' be had here. Each web method answers from what it received, so a caller sees that its
' arguments arrived and its result came back.
Imports System.Web
Imports System.Web.Services

<WebService(Namespace:="http://tempuri.org/")>
Public Class Service
    Inherits WebService

    ''' <summary>One line of what arrived, in order: a DataSet as its total row count, an array as
    ''' its items joined by a comma, any other value as itself.</summary>
    Private Shared Function Arrived(ByVal ParamArray values() As Object) As String
        Dim parts As New List(Of String)
        For Each value As Object In values
            If TypeOf value Is DataSet Then
                parts.Add(CType(value, DataSet).Tables.Cast(Of DataTable)().Sum(Function(t) t.Rows.Count).ToString())
            ElseIf TypeOf value Is Array Then
                parts.Add(String.Join(",", CType(value, Array).Cast(Of Object)()))
            Else
                parts.Add(Convert.ToString(value))
            End If
        Next
        Return String.Join("|", parts)
    End Function

    ''' <summary>A table named after the procedure, a row for each parameter name with its value.</summary>
    Private Shared Function Record(ByVal strSp As String, ByVal strParamList As String, ByVal objParamVal() As Object) As DataSet
        Dim table As New DataTable(strSp)
        table.Columns.Add("Param", GetType(String))
        table.Columns.Add("Value", GetType(String))
        Dim names() As String = strParamList.Split(","c)
        For i As Integer = 0 To names.Length - 1
            table.Rows.Add(names(i), Convert.ToString(objParamVal(i)))
        Next
        Dim ds As New DataSet()
        ds.Tables.Add(table)
        Return ds
    End Function

    ''' <summary>No mail server here: the mail is written to the console.</summary>
    Private Shared Function Mail(ByVal strFrom As String, ByVal recipients As String, ByVal strSubject As String) As Boolean
        Console.WriteLine("Mail from " & strFrom & " to " & recipients & ": " & strSubject)
        Return Not String.IsNullOrEmpty(recipients)
    End Function

    <WebMethod()>
    Public Sub RaporCrystal(ByVal strReportName As String, ByVal strParamList As String, ByVal CURRENT_PRINTER As String, ByVal intCopy As Integer, ByVal objParam() As Object)
        Console.WriteLine(Arrived(strReportName, strParamList, CURRENT_PRINTER, intCopy, objParam))
    End Sub

    <WebMethod()>
    Public Function RaporCrystal_2(ByVal strReportName As String, ByVal strParamList As String, ByVal CURRENT_PRINTER As String, ByVal intCopy As Integer, ByVal objParam() As Object) As String
        Return Arrived(strReportName, strParamList, CURRENT_PRINTER, intCopy, objParam)
    End Function

    <WebMethod()>
    Public Function RaporCrystal1(ByVal ds As DataSet, ByVal strReportName As String, ByVal strParamList As String, ByVal CURRENT_PRINTER As String, ByVal intCopy As Integer, ByVal objParam() As Object) As String
        Return Arrived(ds, strReportName, strParamList, CURRENT_PRINTER, intCopy, objParam)
    End Function

    <WebMethod()>
    Public Function Kayit_Oku(ByVal strSp As String, ByVal strParamList As String, ByVal objParamVal() As Object) As DataSet
        Return Record(strSp, strParamList, objParamVal)
    End Function

    <WebMethod()>
    Public Function DepoSevkEKLStokHarKaydet(ByVal strSp As String, ByVal dsHar As DataSet, ByVal blnEvrakSil As Boolean) As String
        Return Arrived(strSp, dsHar, blnEvrakSil)
    End Function

    <WebMethod()>
    Public Function DepoSevkOnay(ByVal dsStokHar As DataSet, ByVal dsMikroStokHar As DataSet, ByVal dsFlag As DataSet) As String
        Return Arrived(dsStokHar, dsMikroStokHar, dsFlag)
    End Function

    <WebMethod()>
    Public Function DepoSevkOnayi(ByVal dsStokHar As DataSet, ByVal dsMikroStokHar As DataSet, ByVal dsFlag As DataSet, ByVal blnTeslimAlinacak As Boolean) As String
        Return Arrived(dsStokHar, dsMikroStokHar, dsFlag, blnTeslimAlinacak)
    End Function

    <WebMethod()>
    Public Function DepoSevkTeslimAl(ByVal dsStokHar As DataSet, ByVal dsFlag As DataSet) As String
        Return Arrived(dsStokHar, dsFlag)
    End Function

    <WebMethod()>
    Public Function SiparisAracDurumGuncelle(ByVal dsDurum As DataSet) As String
        Return Arrived(dsDurum)
    End Function

    <WebMethod()>
    Public Function DepoSevkTeslimAl_1(ByVal strSp As String, ByVal dsStokHar As DataSet, ByVal dsFlag As DataSet) As String
        Return Arrived(strSp, dsStokHar, dsFlag)
    End Function

    <WebMethod()>
    Public Function SayimEKLKaydet(ByVal dsSayim As DataSet, ByVal dsSayimMikro As DataSet) As String
        Return Arrived(dsSayim, dsSayimMikro)
    End Function

    <WebMethod()>
    Public Function Uretim(ByVal dsIsEmri As DataSet, ByVal dsStokHar As DataSet, ByVal dsIsEmriHar As DataSet, ByVal dsMuhFis As DataSet) As String
        Return Arrived(dsIsEmri, dsStokHar, dsIsEmriHar, dsMuhFis)
    End Function

    <WebMethod()>
    Public Function Uretim_1(ByVal dsIsEmri As DataSet, ByVal dsStokHar As DataSet, ByVal dsIsEmriHar As DataSet, ByVal dsMuhFis As DataSet) As String
        Return Arrived(dsIsEmri, dsStokHar, dsIsEmriHar, dsMuhFis)
    End Function

    <WebMethod()>
    Public Function SiparisIrsaliyeKaydet(ByVal strSp As String, ByVal dsHar As DataSet, ByVal dsSipRec As DataSet) As String
        Return Arrived(strSp, dsHar, dsSipRec)
    End Function

    <WebMethod()>
    Public Function SiparisIrsaliyeKaydet_2(ByVal dsDepo As DataSet, ByVal dsHar As DataSet, ByVal dsSipRec As DataSet) As String
        Return Arrived(dsDepo, dsHar, dsSipRec)
    End Function

    <WebMethod()>
    Public Function SiparisIrsaliyeSilSatirBazinda(ByVal dsDepo As DataSet, ByVal dsHar As DataSet, ByVal dsSip As DataSet) As String
        Return Arrived(dsDepo, dsHar, dsSip)
    End Function

    <WebMethod()>
    Public Function SiparisIrsaliyeSil(ByVal dsHar As DataSet, ByVal dsSip As DataSet) As String
        Return Arrived(dsHar, dsSip)
    End Function

    <WebMethod()>
    Public Function IrsaliyeKaydet(ByVal dsHar As DataSet, ByVal dsSip As DataSet, ByVal blnSil As Boolean) As String
        Return Arrived(dsHar, dsSip, blnSil)
    End Function

    <WebMethod()>
    Public Function IhracatIrsaliyeSiparisGuncelle(ByVal dsIrsMiktar As DataSet, ByVal strSipSeri As String, ByVal intSipNo As Integer, ByVal intUserNo As Integer) As String
        Return Arrived(dsIrsMiktar, strSipSeri, intSipNo, intUserNo)
    End Function

    <WebMethod()>
    Public Function Kayit_EkleGuncelleSil(ByVal strSp As String, ByVal strParamList As String, ByVal objParamVal() As Object) As DataSet
        Return Record(strSp, strParamList, objParamVal)
    End Function

    <WebMethod()>
    Public Function MailGonder(ByVal strFrom As String, ByVal strTo() As String, ByVal strSubject As String, ByVal strMessage As String, ByVal fileList() As String) As Boolean
        Return Mail(strFrom, If(strTo Is Nothing, "", String.Join(",", strTo)), strSubject)
    End Function

    <WebMethod()>
    Public Function MailGonder_2(ByVal strFrom As String, ByVal strTo As String, ByVal strSubject As String, ByVal strMessage As String, ByVal fileList() As String) As Boolean
        Return Mail(strFrom, strTo, strSubject)
    End Function

    ''' <summary>The values of Service.ini (lines KEY = value) joined by | in file order.</summary>
    <WebMethod()>
    Public Function IniFileOku() As String
        Dim values As New List(Of String)
        For Each line As String In IO.File.ReadAllLines(Server.MapPath("Service.ini"))
            If line.Contains("=") Then values.Add(line.Substring(line.IndexOf("="c) + 1).Trim())
        Next
        Return String.Join("|", values)
    End Function

    ''' <summary>Compares maj.min.bld with the version of name.exe in the update folder.</summary>
    <WebMethod()>
    Public Function GetUpdateInfo(ByVal name As String, ByVal platform As String, ByVal arch As String, ByVal maj As Integer, ByVal min As Integer, ByVal bld As Integer) As UpdateInfo
        Dim version As Version = Reflection.AssemblyName.GetAssemblyName(Server.MapPath("Update/" & name & ".exe")).Version
        Dim info As New UpdateInfo()
        info.IsAvailable = New Version(version.Major, version.Minor, version.Build) > New Version(maj, min, bld)
        info.newVersion = version.ToString(3)
        info.Url = GetUpdateUrl() & name & ".exe"
        Return info
    End Function

    <WebMethod()>
    Public Function GetUpdateUrl() As String
        Return New Uri(Context.Request.Url, "Update/").ToString()
    End Function

    <WebMethod()>
    Public Function SatisRaporUrl() As String
        Return New Uri(Context.Request.Url, "SatisRapor/").ToString()
    End Function

    <WebMethod()>
    Public Function ServerSaati() As Date
        Return Now
    End Function

    ''' <summary>Saves Content as Name under VirtualPath and answers the saved file's URL.</summary>
    <WebMethod()>
    Public Function UploadFile(ByVal VirtualPath As String, ByVal Name As String, ByVal Content() As Byte) As String
        Dim file As String = VirtualPathUtility.AppendTrailingSlash(VirtualPathUtility.Combine(Context.Request.FilePath, VirtualPath)) & Name
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(Server.MapPath(file)))
        IO.File.WriteAllBytes(Server.MapPath(file), Content)
        Return New Uri(Context.Request.Url, file).ToString()
    End Function

    <WebMethod()>
    Public Function DenemeRapor() As Boolean
        Return True
    End Function

End Class

Public Class UpdateInfo
    Public Url As String
    Public IsAvailable As Boolean
    Public newVersion As String
End Class
