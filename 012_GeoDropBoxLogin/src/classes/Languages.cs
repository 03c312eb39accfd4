/*
 * Supplies every user-facing string of the login and explorer UI through static fields that
 * LoadLanguage fills with Italian text for IT and with English text for any other tag. Until
 * LoadLanguage runs, every field except ST_ExplorerDescription is null, so readers such as
 * SDKManager.GetNameSurname, which returns ST_NoUser, must run after it. Calling it again
 * overwrites every field in place, switching the language for any text read afterwards.
 */
namespace GeoDropBoxLogin.classes
{
	public static class Languages
	{
		public enum LanguageTags
		{
			IT,
			EN,
			/// <summary>
			/// The aliases share the underlying values of IT and EN, so it and Italian land in the
			/// IT case, while en, ENG and English fall through to the English default.
			/// </summary>
			it = IT, en = EN, ENG = EN, Italian = IT, English = EN
		}

		// login
		internal static string ST_NoUser;
		internal static string ST_LoginAltroAccount;
		internal static string ST_ConnectionError;
		internal static string ST_NoAccount;
		internal static string ST_SignUp;
		internal static string ST_PassRecovery;
		internal static string ST_RememberMe;
		internal static string ST_InvalidUserPass;
		internal static string ST_Disconnect;
		internal static string ST_LinkAccount;
		internal static string ST_WrongLatLong;
		internal static string ST_MustFillRequiredFields;

		// right pan
		internal static string ST_EDownload1;
		internal static string ST_EDownload2;
		internal static string ST_SaveCurrentDocNO;
		internal static string ST_SaveCurrentDocYES1;
		internal static string ST_SaveCurrentDocYES2;

		// file list
		internal static string ST_OpenProjects;
		internal static string ST_Others;
		internal static string ST_OpenFtExtensions;

		internal static string ST_NewProjectTITLE;
		internal static string ST_NewProjectDESC;
		internal static string ST_SaveCurrentDocTILE;

		internal static string ST_Download;
		internal static string ST_Open;

		// new Project
		internal static string ST_ProjectName;
		internal static string ST_ProjectDescription;
		internal static string ST_Latitude;
		internal static string ST_Longitude;

		internal static string ST_ExplorerError;
		internal static string ST_EmptyListBoxText;
		internal static string ST_FolderBrowserDescription;
		internal static string ST_ShowOnly;

		/// <summary>
		/// Readonly and set at type initialisation, so it is the same in both languages and
		/// LoadLanguage never touches it.
		/// </summary>
		internal static readonly string ST_ExplorerDescription = "GeoDropBox Explorer";


		/// <summary>
		/// Picks the branch by numeric value: only a value equal to IT takes the Italian block, and
		/// every other value, including an out-of-range integer cast to the enum, gets English.
		/// </summary>
		internal static void LoadLanguage(LanguageTags l)
		{
			switch (l)
			{
				case LanguageTags.IT:
					{
						ST_NoUser = "Accedi a Geodropbox";
						ST_LoginAltroAccount = "Accedi con un altro account";
						ST_ConnectionError = "Nessuna connessione a internet.";
						ST_NoAccount = "Non hai ancora un account?";
						ST_SignUp = "Registrati";
						ST_PassRecovery = "Password dimenticata?";
						ST_RememberMe = "Ricordami";
						ST_InvalidUserPass = "Username o password errati";
						ST_Disconnect = "Disconnetti";
						ST_LinkAccount = "Il mio account";
						ST_WrongLatLong = "Latitudine e longitudine devono essere numeri";
						ST_MustFillRequiredFields = "Riempire i campi obbligatori";

						ST_EDownload1 = "Seleziona un progetto, una cartella o un file da salvare in una cartella locale";
						// Strings with {0} and {1} are composite-format patterns; formatting
						// ST_SaveCurrentDocYES2 with "a.dwg" and "Rilievi" gives Salva "a.dwg" in
						// "Rilievi".
						ST_EDownload2 = "Salva \"{0}\" sul tuo computer";
						ST_SaveCurrentDocNO = "Permette di salvare il file locale a cui si sta lavorando in GeoDropbox";
						ST_SaveCurrentDocYES1 = "Apri un progetto o una cartella per salvare \"{0}\"";
						ST_SaveCurrentDocYES2 = "Salva \"{0}\" in \"{1}\"";

						ST_OpenProjects = "Apri un progetto";
						ST_Others = "Altro";
						ST_OpenFtExtensions = "Apri files con estensione: {0}";

						ST_NewProjectTITLE = "Nuovo Progetto";
						ST_NewProjectDESC = "Crea un nuovo progetto GeoDropBox e aggiungilo alla lista dei progetti";
						ST_SaveCurrentDocTILE = "Salva il documento corrente";

						ST_Download = "Download";
						ST_Open = "Apri";
						ST_ProjectName = "Nome del progetto";
						ST_ProjectDescription = "Descrizione del progetto";
						ST_Latitude = "Latitudine";
						ST_Longitude = "Longitudine";
						ST_ExplorerError = "Ops! Qualcosa è andato storto. Controlla la tua connessione a internet o riprova più tardi.";
						ST_EmptyListBoxText = "Crea il tuo primo progetto GeoDropBox!";
						ST_FolderBrowserDescription = "Seleziona la cartella in saranno scaricati i tuoi documenti";
						ST_ShowOnly = "Mostra solo";
						break;
					}
				// English fallback for EN, its aliases and any other value; its assignments mirror
				// the Italian branch one for one.
				default://LanguageTags.EN
					{
						ST_NoUser = "GeoDropbox login";
						ST_LoginAltroAccount = "Log in with another account";
						ST_ConnectionError = "Please, check your internet connection.";
						ST_NoAccount = "Don't have an account yet?";
						ST_SignUp = "Sign up";
						ST_PassRecovery = "Password recovery";
						ST_RememberMe = "Remember me";
						ST_InvalidUserPass = "Invalid username or password";
						ST_Disconnect = "Disconnect";
						ST_LinkAccount = "My account";
						ST_WrongLatLong = "Latitude and Longitude must be numbers";
						ST_MustFillRequiredFields = "Required fields must be filled";

						ST_EDownload1 = "Select project, folder or files to save in your desidered local folder";
						ST_EDownload2 = "Save \"{0}\" on your PC";
						ST_SaveCurrentDocNO = "Save opened local file in Geodropbox";
						ST_SaveCurrentDocYES1 = "Open a project or a folder to save \"{0}\"";
						ST_SaveCurrentDocYES2 = "Save \"{0}\" in \"{1}\"";

						ST_OpenProjects = "Open Project";
						ST_Others = "Other";
						ST_OpenFtExtensions = "Open files with extension: {0}";

						ST_NewProjectTITLE = "New Project";
						ST_NewProjectDESC = "Create a new GeoDropBox project and add it to project list";
						ST_SaveCurrentDocTILE = "Save current document";

						ST_Download = "Download";
						ST_Open = "Open";
						ST_ProjectName = "Project name";
						ST_ProjectDescription = "Project description";
						ST_Latitude = "Latitude";
						ST_Longitude = "Longitude";
						ST_ExplorerError = "Oops! Something went wrong. Please, check your internet connection or try again later.";
						ST_EmptyListBoxText = "Create your first GeoDropBox project!";
						ST_FolderBrowserDescription = "Select the folder to download your documents";
						ST_ShowOnly = "Show only";
						break;
					}
			}

		}

		/// <summary>
		/// Returns whatever LoadLanguage last stored, or null if it has not been called yet.
		/// </summary>
		public static string GetNoUserString()
		{
			return ST_NoUser;
		}

	}
}
