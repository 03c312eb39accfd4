/*
 * Fields for a new project, serialized as the JSON body of CreaProgetto; Progetto adds the Id
 * returned by the server.
 */
using System;

namespace CyveVel.Model
{
    public class NuovoProgetto
    {
        public string NomeProgetto { get; set; }
        public string NomeCommittente { get; set; }
        public string CognomeCommittente { get; set; }
        public string IndirizzoCommittente { get; set; }
        public string Codice { get; set; }
        public string Via { get; set; }
        public string Citta { get; set; }
        public string Azienda { get; set; }
        public string Descrizione { get; set; }
        public string MotivoIndagine { get; set; }
        /// <summary>
        /// Plain doubles, so unset coordinates are sent as 0 rather than left out.
        /// </summary>
        public double Longitudine { get; set; }
        public double Latitudine { get; set; }
        public bool IsPreferito { get; set; }
        /// <summary>
        /// Nullable, so a project without a date is sent with a JSON null.
        /// </summary>
        public DateTime? DataProgetto { get; set; }
        public string Note { get; set; }
    }

}
