using System.Net.NetworkInformation;

namespace PelleTra
{
    /// <summary>
    /// Un passo (hop) del percorso trovato da HelperNetwork.Tracert.
    /// </summary>
    public class TracertEntry
    {
        /// <summary>
        /// Numero del passo (il TTL usato), da 1 in su.
        /// </summary>
        public int HopID { get; set; }

        /// <summary>
        /// Indirizzo IP che ha risposto, o "N/A".
        /// </summary>
        public string Address { get; set; }

        /// <summary>
        /// Nome DNS inverso dell'indirizzo, vuoto se non trovato.
        /// </summary>
        public string Hostname { get; set; }

        /// <summary>
        /// Tempo di risposta in millisecondi.
        /// </summary>
        public long ReplyTime { get; set; }

        /// <summary>
        /// Esito del ping per questo passo.
        /// </summary>
        public IPStatus ReplyStatus { get; set; }
    }
}
