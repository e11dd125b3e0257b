' Stand-in for the FENBEDOR web service, whose application server and business database can't
' be had here. Each web method answers from what it received.
Imports System.Web.Services

<WebService(Namespace:="http://tempuri.org/")>
Public Class Service
    Inherits WebService

    <WebMethod()>
    Public Function GetUpdateUrl() As String
        Return New Uri(Context.Request.Url, "Update/").ToString()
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

End Class
