namespace CyveVel.Events
{
    /// <summary>
    /// Events raised by the project archive client.
    /// </summary>
    internal static class NamespaceDoc
    {
    }
}
