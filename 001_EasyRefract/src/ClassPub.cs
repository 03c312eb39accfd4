/*
 * Static holders for the active project, the open file path and a license string.
 */
namespace EasyRefract
{
    class ClassPub
    {
        public static ClassProgetto Progetto;

        /// <summary>
        /// file attualmente aperto
        /// </summary>
        public static string ActiveFile = "";

        public static string LicenseNumber = "";
    }
}
