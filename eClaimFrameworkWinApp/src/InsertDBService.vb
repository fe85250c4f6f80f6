'------------------------------------------------------------------------------
' Client proxy of the InsertDBService web service (web reference "InsertDBService"), the upload that
' frmExportData2.ExpWS sends the encrypted .ecd export through: a document/literal SOAP call doService
' that takes the user name, the password and the file, and answers a code ("0" = accepted), a message
' and the counts of OPD and IPD claims in the file. The service address is the setting
' My.Settings.eClaimFrameworkWinApp_InsertDBService_InsertDBService.
'------------------------------------------------------------------------------

Namespace InsertDBService

    <System.Web.Services.WebServiceBindingAttribute(Name:="InsertDBServiceSoapBinding", [Namespace]:="http://tempuri.org/")> _
    Partial Public Class InsertDBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Public Sub New()
            MyBase.New()
            Me.Url = My.Settings.eClaimFrameworkWinApp_InsertDBService_InsertDBService
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/doService", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function doService(ByVal request As insertDBRequest) As insertDBResponse
            Dim results() As Object = Me.Invoke("doService", New Object() {request})
            Return CType(results(0), insertDBResponse)
        End Function
    End Class

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class insertDBRequest
        Public username As String
        Public password As String
        Public data As fileObj
    End Class

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class fileObj
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> _
        Public binaryData() As Byte
        Public fileName As String
        Public size As Integer
    End Class

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class insertDBResponse
        Public code As String
        Public message As String
        Public opd As Integer
        Public ipd As Integer
    End Class
End Namespace
