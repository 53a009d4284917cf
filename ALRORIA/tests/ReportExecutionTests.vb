Imports System.Xml.Linq
Imports System.ServiceModel.Channels
Imports System.ServiceModel.Description
Imports C1.Win.ImportServices.ReportExecution4

''' <summary>
''' The C# library: a request becomes the SOAP message its message-contract attributes describe.
''' </summary>
Public Class ReportExecutionTests
    ''' <summary>
    ''' Namespace that every header and body element below is looked up under; the SOAP action given
    ''' to the converter is this namespace with the operation name appended.
    ''' </summary>
    Private Const Ns As String = "http://schemas.microsoft.com/sqlserver/2005/06/30/reporting/reportingservices"

    <Fact>
    Public Sub CredentialsRequestCarriesItsHeadersAndCredentials()
        Dim req As New SetExecutionCredentialsRequest(New ExecutionHeader With {.ExecutionID = "exec-1"},
                                                      New TrustedUserHeader With {.UserName = "ADMINSYS"},
                                                      {New DataSourceCredentials With {.DataSourceName = "Repair", .UserName = "SHOP", .Password = "pw"}})
        ' The converter builds the message from the request type's message-contract attributes, so
        ' the headers and body checked below come from those attributes and not from the test;
        ' SOAP 1.1 is the version used.
        Dim msg As Message = TypedMessageConverter.Create(GetType(SetExecutionCredentialsRequest), Ns & "/SetExecutionCredentials").ToMessage(req, MessageVersion.Soap11)
        Assert.Equal("exec-1", msg.Headers.GetHeader(Of ExecutionHeader)("ExecutionHeader", Ns).ExecutionID)
        Assert.Equal("ADMINSYS", msg.Headers.GetHeader(Of TrustedUserHeader)("TrustedUserHeader", Ns).UserName)
        ' The body reader starts before the operation's wrapper element; MoveToContent moves it
        ' onto that element so ReadFrom loads the whole wrapper as one XElement.
        Dim r As Xml.XmlDictionaryReader = msg.GetReaderAtBodyContents()
        r.MoveToContent()
        Dim body As XElement = CType(XNode.ReadFrom(r), XElement)
        Dim x As XNamespace = Ns
        Assert.Equal(x + "SetExecutionCredentials", body.Name)
        ' Single throws unless Credentials holds exactly one child, the one credential passed in
        ' the request.
        Dim cred As XElement = body.Element(x + "Credentials").Elements().Single()
        Assert.Equal({"Repair", "SHOP", "pw"}, {"DataSourceName", "UserName", "Password"}.Select(Function(n) cred.Element(x + n).Value))
    End Sub
End Class
