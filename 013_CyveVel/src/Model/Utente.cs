using System.IO;

namespace CyveVel.Model
{
    /// <summary>
    /// The signed-in user, as Login builds it from the authentication response.
    /// </summary>
    public class Utente
    {
        public int Id { get; set; }
        public string Nome { get; set; }
        public string Cognome { get; set; }
        public string Username { get; set; }
        public string Token { get; set; }
        /// <summary>
        /// The profile image, or null when the account has none.
        /// </summary>
        public Stream ImmagineProfiloStream { get; set; }
    }
}
