namespace EasyRefract.com.dormeto.www {

    /// <summary>
    /// Outcome of a registration the service reports with a customer's data.
    /// </summary>
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dormeto.biz/")]
    public enum ErroriRegistrazione {
        Nessuno
    }
}
