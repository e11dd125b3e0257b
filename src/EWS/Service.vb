' Exposes a remote SOAP service to the program as ordinary Visual Basic methods, each remote
' operation appearing three times: once as a blocking call and once as a Begin/End pair for
' asynchronous use. Every call packs its arguments in parameter order into an Object array and
' passes it, with the operation name, to the inherited SoapHttpClientProtocol. The base class
' serializes the array as document/literal wrapped XML, posts it to the current Url and returns
' the response parts as another Object array. Each method then casts element 0 of that array to
' its declared return type. The only state the calls share is the inherited connection settings
' such as Url, Timeout and Credentials. The asynchronous pairs also require each End call to
' receive the IAsyncResult returned by its own Begin call.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace EWS

    ''' <summary>
    ''' The binding attribute names the SOAP binding the methods below belong to. XmlInclude of
    ''' Object() lets the serializer write and read Object arrays nested inside Object-typed values
    ''' such as objParam elements. DebuggerStepThrough makes the debugger step over these methods.
    ''' DesignerCategory "code" makes the IDE open the class as code rather than in a designer.
    ''' </summary>
    <System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Object())),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Every new instance starts pointed at one fixed endpoint. Invoke and BeginInvoke read Url
        ''' when each request is sent, so assigning Url after construction redirects all later calls
        ''' on that instance only.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This is only the default endpoint. Another environment can be targeted per instance
            ' by setting Url, without editing this line.
            Me.Url = "http://appserver.example/FENBEDOR_WS/Service.asmx"
        End Sub

        ''' <summary>
        ''' The action and both namespaces here must match the service description exactly. The
        ''' first argument becomes the SOAPAction header. Literal plus Wrapped means the five
        ''' arguments are sent as child elements of one element named after the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RaporCrystal", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub RaporCrystal(ByVal strReportName As String, ByVal strParamList As String, ByVal CURRENT_PRINTER As String, ByVal intCopy As Integer, ByVal objParam() As Object)
            ' As a Sub it discards the response array, but it still blocks until the server
            ' answers. A server fault is thrown as a SoapException and a transport failure as a
            ' WebException, so exceptions are the only failure signal.
            Me.Invoke("RaporCrystal", New Object() {strReportName, strParamList, CURRENT_PRINTER, intCopy, objParam})
        End Sub

        ''' <summary>
        ''' Returns at once while the request runs. The callback, if given, may run on another
        ''' thread when the response arrives, and asyncState comes back through
        ''' IAsyncResult.AsyncState. Neither value is ever serialized into the message.
        ''' </summary>
        Public Function BeginRaporCrystal(ByVal strReportName As String, ByVal strParamList As String, ByVal CURRENT_PRINTER As String, ByVal intCopy As Integer, ByVal objParam() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The string must name the attributed blocking method, because BeginInvoke looks up
            ' the SOAP metadata by that name. Renaming RaporCrystal without updating this string
            ' breaks the asynchronous call.
            Return Me.BeginInvoke("RaporCrystal", New Object() {strReportName, strParamList, CURRENT_PRINTER, intCopy, objParam}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must be called with the IAsyncResult from BeginRaporCrystal on this same instance. Even
        ''' with no value to return, any fault or transport error is raised only here, so skipping
        ''' the call leaves errors unobserved.
        ''' </summary>
        Public Sub EndRaporCrystal(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub

        ''' <summary>
        ''' Takes the same five arguments as RaporCrystal, but this operation returns a string. The
        ''' first child of the response wrapper is deserialized into results(0).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RaporCrystal_2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RaporCrystal_2(ByVal strReportName As String, ByVal strParamList As String, ByVal CURRENT_PRINTER As String, ByVal intCopy As Integer, ByVal objParam() As Object) As String
            Dim results() As Object = Me.Invoke("RaporCrystal_2", New Object() {strReportName, strParamList, CURRENT_PRINTER, intCopy, objParam})
            ' Converting to String needs no conversion. If the response carries no result element,
            ' results(0) is Nothing and the caller gets Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' The array lists the same values in the same order as RaporCrystal_2's parameters.
        ''' callback and asyncState are passed separately so they stay out of the request.
        ''' </summary>
        Public Function BeginRaporCrystal_2(ByVal strReportName As String, ByVal strParamList As String, ByVal CURRENT_PRINTER As String, ByVal intCopy As Integer, ByVal objParam() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RaporCrystal_2", New Object() {strReportName, strParamList, CURRENT_PRINTER, intCopy, objParam}, callback, asyncState)
        End Function

        Public Function EndRaporCrystal_2(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke yields the same array shape as Invoke, so the result is read from index 0
            ' exactly as in the blocking method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' A DataSet comes ahead of the five report arguments. The DataSet is written into the
        ''' request as its schema followed by its data, so its size and its table and column names
        ''' become part of the message.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RaporCrystal1", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RaporCrystal1(ByVal ds As System.Data.DataSet, ByVal strReportName As String, ByVal strParamList As String, ByVal CURRENT_PRINTER As String, ByVal intCopy As Integer, ByVal objParam() As Object) As String
            ' Values are matched to parameters by position, so the array order must follow the
            ' parameter list with ds first.
            Dim results() As Object = Me.Invoke("RaporCrystal1", New Object() {ds, strReportName, strParamList, CURRENT_PRINTER, intCopy, objParam})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' The DataSet is read when the request body is written, which may happen after this method
        ''' returns. Leave ds unchanged until EndRaporCrystal1 has returned.
        ''' </summary>
        Public Function BeginRaporCrystal1(ByVal ds As System.Data.DataSet, ByVal strReportName As String, ByVal strParamList As String, ByVal CURRENT_PRINTER As String, ByVal intCopy As Integer, ByVal objParam() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RaporCrystal1", New Object() {ds, strReportName, strParamList, CURRENT_PRINTER, intCopy, objParam}, callback, asyncState)
        End Function

        ''' <summary>
        ''' A fault raised by the server surfaces here, not at BeginRaporCrystal1.
        ''' </summary>
        Public Function EndRaporCrystal1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Sends strSp, a parameter-list string and an Object array, and receives a whole DataSet.
        ''' The reply DataSet is rebuilt on the client from the schema and data embedded in the
        ''' response, so its tables exist even when they hold no rows.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Kayit_Oku", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Kayit_Oku(ByVal strSp As String, ByVal strParamList As String, ByVal objParamVal() As Object) As System.Data.DataSet
            ' Each objParamVal element is written with an xsi:type taken from its runtime type, so
            ' an Integer arrives as an int and a Date as a dateTime. A type the serializer does
            ' not know makes serialization throw.
            Dim results() As Object = Me.Invoke("Kayit_Oku", New Object() {strSp, strParamList, objParamVal})
            ' This is only a reference cast. A Nothing result stays Nothing, so callers that index
            ' Tables must check for it first.
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Function BeginKayit_Oku(ByVal strSp As String, ByVal strParamList As String, ByVal objParamVal() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array order must stay strSp, strParamList, objParamVal, matching the attributed
            ' Kayit_Oku.
            Return Me.BeginInvoke("Kayit_Oku", New Object() {strSp, strParamList, objParamVal}, callback, asyncState)
        End Function

        ''' <summary>
        ''' The returned DataSet is a new object built from the reply and shares nothing with any
        ''' DataSet the caller sent earlier.
        ''' </summary>
        Public Function EndKayit_Oku(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function

        ''' <summary>
        ''' A DataSet is serialized with its row states, so Added, Modified and Deleted rows and
        ''' their original values reach the server as they stand in dsHar. The Boolean is sent as
        ''' xsd:boolean text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DepoSevkEKLStokHarKaydet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DepoSevkEKLStokHarKaydet(ByVal strSp As String, ByVal dsHar As System.Data.DataSet, ByVal blnEvrakSil As Boolean) As String
            Dim results() As Object = Me.Invoke("DepoSevkEKLStokHarKaydet", New Object() {strSp, dsHar, blnEvrakSil})
            ' The proxy gives the returned string no meaning. Any status or message convention is
            ' settled between the caller and the server.
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' blnEvrakSil is boxed into the Object array. The serializer unboxes it using the type of
        ''' the matching parameter on the blocking method.
        ''' </summary>
        Public Function BeginDepoSevkEKLStokHarKaydet(ByVal strSp As String, ByVal dsHar As System.Data.DataSet, ByVal blnEvrakSil As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DepoSevkEKLStokHarKaydet", New Object() {strSp, dsHar, blnEvrakSil}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must receive the IAsyncResult that BeginDepoSevkEKLStokHarKaydet returned on this same
        ''' instance.
        ''' </summary>
        Public Function EndDepoSevkEKLStokHarKaydet(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Three DataSets travel in one request, each with its own embedded schema, so the message
        ''' is roughly the sum of all three. With large inputs, the inherited Timeout of 100 seconds
        ''' by default may be the first limit reached.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DepoSevkOnay", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DepoSevkOnay(ByVal dsStokHar As System.Data.DataSet, ByVal dsMikroStokHar As System.Data.DataSet, ByVal dsFlag As System.Data.DataSet) As String
            ' All three arguments share one type, so a swapped order would still serialize without
            ' error. It would silently hand the server the wrong DataSet under each element name.
            Dim results() As Object = Me.Invoke("DepoSevkOnay", New Object() {dsStokHar, dsMikroStokHar, dsFlag})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' This is the asynchronous form of DepoSevkOnay. It uses the same argument order and the
        ''' same SOAP action.
        ''' </summary>
        Public Function BeginDepoSevkOnay(ByVal dsStokHar As System.Data.DataSet, ByVal dsMikroStokHar As System.Data.DataSet, ByVal dsFlag As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DepoSevkOnay", New Object() {dsStokHar, dsMikroStokHar, dsFlag}, callback, asyncState)
        End Function

        Public Function EndDepoSevkOnay(ByVal asyncResult As System.IAsyncResult) As String
            ' If the server faulted, EndInvoke throws here and no string is returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Differs from DepoSevkOnay only by the extra Boolean and its own operation name. That
        ''' makes it a separate SOAP action, not an overload, and the server routes by the action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DepoSevkOnayi", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DepoSevkOnayi(ByVal dsStokHar As System.Data.DataSet, ByVal dsMikroStokHar As System.Data.DataSet, ByVal dsFlag As System.Data.DataSet, ByVal blnTeslimAlinacak As Boolean) As String
            ' blnTeslimAlinacak goes last so that its position matches the parameter list.
            Dim results() As Object = Me.Invoke("DepoSevkOnayi", New Object() {dsStokHar, dsMikroStokHar, dsFlag, blnTeslimAlinacak})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' The Boolean is placed before callback and asyncState, which belong to the asynchronous
        ''' machinery and are not sent.
        ''' </summary>
        Public Function BeginDepoSevkOnayi(ByVal dsStokHar As System.Data.DataSet, ByVal dsMikroStokHar As System.Data.DataSet, ByVal dsFlag As System.Data.DataSet, ByVal blnTeslimAlinacak As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DepoSevkOnayi", New Object() {dsStokHar, dsMikroStokHar, dsFlag, blnTeslimAlinacak}, callback, asyncState)
        End Function

        Public Function EndDepoSevkOnayi(ByVal asyncResult As System.IAsyncResult) As String
            ' The string is read from the first response part, as in the blocking DepoSevkOnayi.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Two DataSets go in and a string comes back. Each DataSet is sent whole, with every table
        ''' and row it holds.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DepoSevkTeslimAl", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DepoSevkTeslimAl(ByVal dsStokHar As System.Data.DataSet, ByVal dsFlag As System.Data.DataSet) As String
            ' Both arguments are DataSets, so once they are packed into the array only their
            ' position tells them apart.
            Dim results() As Object = Me.Invoke("DepoSevkTeslimAl", New Object() {dsStokHar, dsFlag})
            Return CType(results(0),String)
        End Function

        Public Function BeginDepoSevkTeslimAl(ByVal dsStokHar As System.Data.DataSet, ByVal dsFlag As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name must match DepoSevkTeslimAl exactly, or the metadata lookup
            ' fails.
            Return Me.BeginInvoke("DepoSevkTeslimAl", New Object() {dsStokHar, dsFlag}, callback, asyncState)
        End Function

        Public Function EndDepoSevkTeslimAl(ByVal asyncResult As System.IAsyncResult) As String
            ' Call this once per BeginDepoSevkTeslimAl to collect the result or the error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' The request body holds just dsDurum inside the operation's wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SiparisAracDurumGuncelle", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SiparisAracDurumGuncelle(ByVal dsDurum As System.Data.DataSet) As String
            ' Even a single argument is passed as a one-element Object array, because Invoke
            ' always takes an array.
            Dim results() As Object = Me.Invoke("SiparisAracDurumGuncelle", New Object() {dsDurum})
            Return CType(results(0),String)
        End Function

        Public Function BeginSiparisAracDurumGuncelle(ByVal dsDurum As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' callback and asyncState remain outside the one-element argument array.
            Return Me.BeginInvoke("SiparisAracDurumGuncelle", New Object() {dsDurum}, callback, asyncState)
        End Function

        Public Function EndSiparisAracDurumGuncelle(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the response to BeginSiparisAracDurumGuncelle arrives, then returns its
            ' string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Takes the same DataSet pair as DepoSevkTeslimAl plus a leading string. Its distinct name
        ''' gives it its own SOAP action, so the two operations never collide.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DepoSevkTeslimAl_1", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DepoSevkTeslimAl_1(ByVal strSp As String, ByVal dsStokHar As System.Data.DataSet, ByVal dsFlag As System.Data.DataSet) As String
            ' strSp leads the array because it is the first parameter. The two DataSets keep the
            ' order they have in DepoSevkTeslimAl.
            Dim results() As Object = Me.Invoke("DepoSevkTeslimAl_1", New Object() {strSp, dsStokHar, dsFlag})
            Return CType(results(0),String)
        End Function

        Public Function BeginDepoSevkTeslimAl_1(ByVal strSp As String, ByVal dsStokHar As System.Data.DataSet, ByVal dsFlag As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This is the asynchronous form of DepoSevkTeslimAl_1 and uses the identical argument
            ' order.
            Return Me.BeginInvoke("DepoSevkTeslimAl_1", New Object() {strSp, dsStokHar, dsFlag}, callback, asyncState)
        End Function

        Public Function EndDepoSevkTeslimAl_1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Two DataSets of the same type go into one request. Row states in each are serialized
        ''' along with the rows.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SayimEKLKaydet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SayimEKLKaydet(ByVal dsSayim As System.Data.DataSet, ByVal dsSayimMikro As System.Data.DataSet) As String
            ' dsSayim must precede dsSayimMikro. Swapping them raises no error, but the server
            ' would receive each DataSet under the other's name.
            Dim results() As Object = Me.Invoke("SayimEKLKaydet", New Object() {dsSayim, dsSayimMikro})
            Return CType(results(0),String)
        End Function

        Public Function BeginSayimEKLKaydet(ByVal dsSayim As System.Data.DataSet, ByVal dsSayimMikro As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The DataSets are read when the request is written, so keep them unchanged until
            ' EndSayimEKLKaydet returns.
            Return Me.BeginInvoke("SayimEKLKaydet", New Object() {dsSayim, dsSayimMikro}, callback, asyncState)
        End Function

        Public Function EndSayimEKLKaydet(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Four DataSets go in and a string comes back. All four are serialized into a single
        ''' request, so its size grows with every table they contain.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Uretim", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Uretim(ByVal dsIsEmri As System.Data.DataSet, ByVal dsStokHar As System.Data.DataSet, ByVal dsIsEmriHar As System.Data.DataSet, ByVal dsMuhFis As System.Data.DataSet) As String
            ' Because all four share one type, the order dsIsEmri, dsStokHar, dsIsEmriHar,
            ' dsMuhFis is the only thing binding each to its server-side parameter.
            Dim results() As Object = Me.Invoke("Uretim", New Object() {dsIsEmri, dsStokHar, dsIsEmriHar, dsMuhFis})
            Return CType(results(0),String)
        End Function

        Public Function BeginUretim(ByVal dsIsEmri As System.Data.DataSet, ByVal dsStokHar As System.Data.DataSet, ByVal dsIsEmriHar As System.Data.DataSet, ByVal dsMuhFis As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same four DataSets as Uretim, in the same order, without blocking the
            ' caller.
            Return Me.BeginInvoke("Uretim", New Object() {dsIsEmri, dsStokHar, dsIsEmriHar, dsMuhFis}, callback, asyncState)
        End Function

        Public Function EndUretim(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Has exactly the same parameters as Uretim. Only the operation name and SOAPAction in
        ''' this attribute route a call here rather than there, so these strings must stay distinct
        ''' when code is copied between the two.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Uretim_1", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Uretim_1(ByVal dsIsEmri As System.Data.DataSet, ByVal dsStokHar As System.Data.DataSet, ByVal dsIsEmriHar As System.Data.DataSet, ByVal dsMuhFis As System.Data.DataSet) As String
            ' The operation name here must read Uretim_1. Reusing Uretim would call the other
            ' server operation with the same arguments and raise no error.
            Dim results() As Object = Me.Invoke("Uretim_1", New Object() {dsIsEmri, dsStokHar, dsIsEmriHar, dsMuhFis})
            Return CType(results(0),String)
        End Function

        Public Function BeginUretim_1(ByVal dsIsEmri As System.Data.DataSet, ByVal dsStokHar As System.Data.DataSet, ByVal dsIsEmriHar As System.Data.DataSet, ByVal dsMuhFis As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes the same operation name as the blocking Uretim_1, so both forms reach the
            ' same server operation.
            Return Me.BeginInvoke("Uretim_1", New Object() {dsIsEmri, dsStokHar, dsIsEmriHar, dsMuhFis}, callback, asyncState)
        End Function

        Public Function EndUretim_1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' A leading string, then two DataSets. The string is sent as plain element text, and the
        ''' DataSets are sent with their schemas.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SiparisIrsaliyeKaydet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SiparisIrsaliyeKaydet(ByVal strSp As String, ByVal dsHar As System.Data.DataSet, ByVal dsSipRec As System.Data.DataSet) As String
            ' Array order is strSp, dsHar, dsSipRec, matching the parameter list.
            Dim results() As Object = Me.Invoke("SiparisIrsaliyeKaydet", New Object() {strSp, dsHar, dsSipRec})
            Return CType(results(0),String)
        End Function

        Public Function BeginSiparisIrsaliyeKaydet(ByVal strSp As String, ByVal dsHar As System.Data.DataSet, ByVal dsSipRec As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SiparisIrsaliyeKaydet", New Object() {strSp, dsHar, dsSipRec}, callback, asyncState)
        End Function

        Public Function EndSiparisIrsaliyeKaydet(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Differs from SiparisIrsaliyeKaydet in taking a DataSet dsDepo where that method takes a
        ''' string. The separate name keeps the two as distinct SOAP operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SiparisIrsaliyeKaydet_2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SiparisIrsaliyeKaydet_2(ByVal dsDepo As System.Data.DataSet, ByVal dsHar As System.Data.DataSet, ByVal dsSipRec As System.Data.DataSet) As String
            ' Three DataSets are matched by position, so dsDepo must remain first.
            Dim results() As Object = Me.Invoke("SiparisIrsaliyeKaydet_2", New Object() {dsDepo, dsHar, dsSipRec})
            Return CType(results(0),String)
        End Function

        Public Function BeginSiparisIrsaliyeKaydet_2(ByVal dsDepo As System.Data.DataSet, ByVal dsHar As System.Data.DataSet, ByVal dsSipRec As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SiparisIrsaliyeKaydet_2", New Object() {dsDepo, dsHar, dsSipRec}, callback, asyncState)
        End Function

        Public Function EndSiparisIrsaliyeKaydet_2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Takes three DataSets and returns a string. The shape is the same as
        ''' SiparisIrsaliyeKaydet_2, but the operation is different.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SiparisIrsaliyeSilSatirBazinda", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SiparisIrsaliyeSilSatirBazinda(ByVal dsDepo As System.Data.DataSet, ByVal dsHar As System.Data.DataSet, ByVal dsSip As System.Data.DataSet) As String
            ' Array order is dsDepo, dsHar, dsSip. A reordering would still compile and serialize
            ' but would mismatch the parameters on the server.
            Dim results() As Object = Me.Invoke("SiparisIrsaliyeSilSatirBazinda", New Object() {dsDepo, dsHar, dsSip})
            Return CType(results(0),String)
        End Function

        Public Function BeginSiparisIrsaliyeSilSatirBazinda(ByVal dsDepo As System.Data.DataSet, ByVal dsHar As System.Data.DataSet, ByVal dsSip As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SiparisIrsaliyeSilSatirBazinda", New Object() {dsDepo, dsHar, dsSip}, callback, asyncState)
        End Function

        Public Function EndSiparisIrsaliyeSilSatirBazinda(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Takes two DataSets and returns a string. As elsewhere, each DataSet's row states travel
        ''' with it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SiparisIrsaliyeSil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SiparisIrsaliyeSil(ByVal dsHar As System.Data.DataSet, ByVal dsSip As System.Data.DataSet) As String
            ' dsHar precedes dsSip to match the parameter list.
            Dim results() As Object = Me.Invoke("SiparisIrsaliyeSil", New Object() {dsHar, dsSip})
            Return CType(results(0),String)
        End Function

        Public Function BeginSiparisIrsaliyeSil(ByVal dsHar As System.Data.DataSet, ByVal dsSip As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SiparisIrsaliyeSil", New Object() {dsHar, dsSip}, callback, asyncState)
        End Function

        Public Function EndSiparisIrsaliyeSil(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Two DataSets and a Boolean flag, serialized as xsd:boolean, are sent in one request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IrsaliyeKaydet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IrsaliyeKaydet(ByVal dsHar As System.Data.DataSet, ByVal dsSip As System.Data.DataSet, ByVal blnSil As Boolean) As String
            ' blnSil is boxed into the array and comes last, as in the signature.
            Dim results() As Object = Me.Invoke("IrsaliyeKaydet", New Object() {dsHar, dsSip, blnSil})
            Return CType(results(0),String)
        End Function

        Public Function BeginIrsaliyeKaydet(ByVal dsHar As System.Data.DataSet, ByVal dsSip As System.Data.DataSet, ByVal blnSil As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IrsaliyeKaydet", New Object() {dsHar, dsSip, blnSil}, callback, asyncState)
        End Function

        Public Function EndIrsaliyeKaydet(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Integers are sent as xsd:int text, so only Int32 values can be passed. A Nothing
        ''' strSipSeri and an empty string are serialized differently.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IhracatIrsaliyeSiparisGuncelle", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IhracatIrsaliyeSiparisGuncelle(ByVal dsIrsMiktar As System.Data.DataSet, ByVal strSipSeri As String, ByVal intSipNo As Integer, ByVal intUserNo As Integer) As String
            ' The order dsIrsMiktar, strSipSeri, intSipNo, intUserNo must match the parameters.
            ' The two Integers in particular could be swapped without any type error.
            Dim results() As Object = Me.Invoke("IhracatIrsaliyeSiparisGuncelle", New Object() {dsIrsMiktar, strSipSeri, intSipNo, intUserNo})
            Return CType(results(0),String)
        End Function

        Public Function BeginIhracatIrsaliyeSiparisGuncelle(ByVal dsIrsMiktar As System.Data.DataSet, ByVal strSipSeri As String, ByVal intSipNo As Integer, ByVal intUserNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IhracatIrsaliyeSiparisGuncelle", New Object() {dsIrsMiktar, strSipSeri, intSipNo, intUserNo}, callback, asyncState)
        End Function

        Public Function EndIhracatIrsaliyeSiparisGuncelle(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Has exactly the same parameter and return shape as Kayit_Oku. Which server operation
        ''' runs depends solely on which of the two methods is called.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Kayit_EkleGuncelleSil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Kayit_EkleGuncelleSil(ByVal strSp As String, ByVal strParamList As String, ByVal objParamVal() As Object) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("Kayit_EkleGuncelleSil", New Object() {strSp, strParamList, objParamVal})
            ' A Nothing reply yields Nothing here, not an empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Function BeginKayit_EkleGuncelleSil(ByVal strSp As String, ByVal strParamList As String, ByVal objParamVal() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Kayit_EkleGuncelleSil", New Object() {strSp, strParamList, objParamVal}, callback, asyncState)
        End Function

        Public Function EndKayit_EkleGuncelleSil(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function

        ''' <summary>
        ''' strTo and fileList are String arrays, each serialized as a sequence of string elements,
        ''' one per entry. Nothing and an empty array come out differently in the XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MailGonder", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MailGonder(ByVal strFrom As String, ByVal strTo() As String, ByVal strSubject As String, ByVal strMessage As String, ByVal fileList() As String) As Boolean
            Dim results() As Object = Me.Invoke("MailGonder", New Object() {strFrom, strTo, strSubject, strMessage, fileList})
            ' If results(0) is Nothing, CType yields False. A missing result therefore looks the
            ' same as a reported False.
            Return CType(results(0),Boolean)
        End Function

        Public Function BeginMailGonder(ByVal strFrom As String, ByVal strTo() As String, ByVal strSubject As String, ByVal strMessage As String, ByVal fileList() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Both arrays are read when the request is written, so do not change their contents
            ' until EndMailGonder returns.
            Return Me.BeginInvoke("MailGonder", New Object() {strFrom, strTo, strSubject, strMessage, fileList}, callback, asyncState)
        End Function

        Public Function EndMailGonder(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Takes a single String for strTo instead of an array, so the request carries one strTo
        ''' element. Being a separately named operation, it is not an overload of MailGonder.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MailGonder_2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MailGonder_2(ByVal strFrom As String, ByVal strTo As String, ByVal strSubject As String, ByVal strMessage As String, ByVal fileList() As String) As Boolean
            ' The argument order matches MailGonder, but the second value is a String rather than
            ' a String array.
            Dim results() As Object = Me.Invoke("MailGonder_2", New Object() {strFrom, strTo, strSubject, strMessage, fileList})
            Return CType(results(0),Boolean)
        End Function

        Public Function BeginMailGonder_2(ByVal strFrom As String, ByVal strTo As String, ByVal strSubject As String, ByVal strMessage As String, ByVal fileList() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MailGonder_2", New Object() {strFrom, strTo, strSubject, strMessage, fileList}, callback, asyncState)
        End Function

        Public Function EndMailGonder_2(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' This operation takes no arguments, so the request body is just the empty wrapper
        ''' element, and it returns a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IniFileOku", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IniFileOku() As String
            ' New Object(-1) {} is a zero-length array, because an upper bound of -1 means no
            ' elements. Invoke needs an array even when nothing is sent.
            Dim results() As Object = Me.Invoke("IniFileOku", New Object(-1) {})
            Return CType(results(0),String)
        End Function

        Public Function BeginIniFileOku(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes the same zero-length array as the blocking call.
            Return Me.BeginInvoke("IniFileOku", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndIniFileOku(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' The version goes as three separate Integers rather than one string. For example, 2.5.130
        ''' is sent as maj=2, min=5, bld=130, so a caller holding a Version must split it first.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUpdateInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUpdateInfo(ByVal name As String, ByVal platform As String, ByVal arch As String, ByVal maj As Integer, ByVal min As Integer, ByVal bld As Integer) As UpdateInfo
            Dim results() As Object = Me.Invoke("GetUpdateInfo", New Object() {name, platform, arch, maj, min, bld})
            ' The serializer has already built an UpdateInfo from the response XML, so CType is
            ' only a reference cast, and Nothing stays Nothing.
            Return CType(results(0),UpdateInfo)
        End Function

        Public Function BeginGetUpdateInfo(ByVal name As String, ByVal platform As String, ByVal arch As String, ByVal maj As Integer, ByVal min As Integer, ByVal bld As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order name, platform, arch, maj, min, bld must match the blocking
            ' method. maj, min and bld in particular can be swapped without any type error.
            Return Me.BeginInvoke("GetUpdateInfo", New Object() {name, platform, arch, maj, min, bld}, callback, asyncState)
        End Function

        Public Function EndGetUpdateInfo(ByVal asyncResult As System.IAsyncResult) As UpdateInfo
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),UpdateInfo)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUpdateUrl", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUpdateUrl() As String
            ' Parameterless call, so a zero-length argument array is used. The string result is
            ' returned as received.
            Dim results() As Object = Me.Invoke("GetUpdateUrl", New Object(-1) {})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetUpdateUrl(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUpdateUrl", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndGetUpdateUrl(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Parameterless, returning a string. It follows the same pattern as GetUpdateUrl, but the
        ''' server operation is different.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SatisRaporUrl", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SatisRaporUrl() As String
            Dim results() As Object = Me.Invoke("SatisRaporUrl", New Object(-1) {})
            Return CType(results(0),String)
        End Function

        Public Function BeginSatisRaporUrl(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SatisRaporUrl", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndSatisRaporUrl(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' The response's xsd:dateTime text is parsed into a Date by the serializer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ServerSaati", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ServerSaati() As Date
            Dim results() As Object = Me.Invoke("ServerSaati", New Object(-1) {})
            ' Date is a value type, so if results(0) is Nothing, CType yields Date.MinValue rather
            ' than throwing.
            Return CType(results(0),Date)
        End Function

        Public Function BeginServerSaati(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ServerSaati", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndServerSaati(ByVal asyncResult As System.IAsyncResult) As Date
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Date)
        End Function

        ''' <summary>
        ''' The XmlElement attribute marks Content as base64Binary, so the bytes go as base64 text
        ''' of about four characters per three bytes. A 300-byte file becomes 400 characters, and
        ''' the whole array is held in memory and sent in one message.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFile(ByVal VirtualPath As String, ByVal Name As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Content() As Byte) As String
            Dim results() As Object = Me.Invoke("UploadFile", New Object() {VirtualPath, Name, Content})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Content carries no XmlElement attribute here, yet the same base64 form is sent. The
        ''' encoding comes from the attributed UploadFile named in the BeginInvoke call.
        ''' </summary>
        Public Function BeginUploadFile(ByVal VirtualPath As String, ByVal Name As String, ByVal Content() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UploadFile", New Object() {VirtualPath, Name, Content}, callback, asyncState)
        End Function

        Public Function EndUploadFile(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' This parameterless operation returns a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DenemeRapor", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DenemeRapor() As Boolean
            Dim results() As Object = Me.Invoke("DenemeRapor", New Object(-1) {})
            ' If no result element comes back, CType of Nothing turns it into False.
            Return CType(results(0),Boolean)
        End Function

        Public Function BeginDenemeRapor(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DenemeRapor", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndDenemeRapor(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
    End Class

End Namespace
