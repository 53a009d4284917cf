// Builds each request of Reference.cs with its constructor and prints the SOAP message its attributes describe.
using System;
using System.ServiceModel.Channels;
using System.ServiceModel.Description;
using C1.Win.ImportServices.ReportExecution4;

static class Program {
    const string Ns = "http://schemas.microsoft.com/sqlserver/2005/06/30/reporting/reportingservices";

    /// <summary>
    /// Every request type passed here needs message contract attributes, because
    /// TypedMessageConverter builds the message from them.
    /// </summary>
    static void Print(object request, string operation) {
        // The action is the namespace, a slash and the operation name, such as Ns followed by
        // /ResetExecution.
        var converter = TypedMessageConverter.Create(request.GetType(), Ns + "/" + operation);
        // MessageVersion.Soap11 gives a SOAP 1.1 envelope with no WS-Addressing headers.
        Message message = converter.ToMessage(request, MessageVersion.Soap11);
        Console.WriteLine("--- " + operation);
        Console.WriteLine(message.ToString());
    }

    static void Main() {
        var execution = new ExecutionHeader { ExecutionID = "exec-1" };
        var user = new TrustedUserHeader { UserName = "ADMINSYS", UserToken = new byte[] { 1, 2, 3 } };
        var credentials = new[] { new DataSourceCredentials { DataSourceName = "Repair", UserName = "ADMINSYS", Password = "secret" } };
        // All three requests share the same execution and user objects, so their printed messages
        // carry the same values.
        Print(new SetExecutionCredentialsRequest(execution, user, credentials), "SetExecutionCredentials");
        Print(new ResetExecutionRequest(execution, user), "ResetExecution");
        Print(new ResetExecution2Request(execution, user), "ResetExecution2");
    }
}
