/*
 * Callback contract that takes a response body and the endpoint it came from.
 */
namespace CyveVel
{
    public interface ILannoRixListener
    {
       void onResponseReceived(string responseContent, string sourceEndpoint);
    }
}
