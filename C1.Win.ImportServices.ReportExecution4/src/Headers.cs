// The three types Reference.cs names but does not hold, written from its message contracts.
namespace C1.Win.ImportServices.ReportExecution4 {
    using System.Runtime.Serialization;

    /// <summary>
    /// Each class serializes under the reporting services namespace, and the Order values fix
    /// element sequence because DataContractSerializer writes members in ascending Order.
    /// </summary>
    [DataContract(Namespace="http://schemas.microsoft.com/sqlserver/2005/06/30/reporting/reportingservices")]
    public class ExecutionHeader {
        [DataMember(Order=0)] public string ExecutionID;
    }

    [DataContract(Namespace="http://schemas.microsoft.com/sqlserver/2005/06/30/reporting/reportingservices")]
    public class TrustedUserHeader {
        [DataMember(Order=0)] public string UserName;
        /// <summary>
        /// DataContractSerializer writes this byte array as base64 text, so the token {1, 2, 3}
        /// appears as AQID.
        /// </summary>
        [DataMember(Order=1)] public byte[] UserToken;
    }

    [DataContract(Namespace="http://schemas.microsoft.com/sqlserver/2005/06/30/reporting/reportingservices")]
    public class DataSourceCredentials {
        [DataMember(Order=0)] public string DataSourceName;
        [DataMember(Order=1)] public string UserName;
        [DataMember(Order=2)] public string Password;
    }
}
