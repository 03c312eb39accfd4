/*
 * Manages one user session over the LannoRixAPI client: login, credentials saved under
 * HKCU\SOFTWARE\GeoDropBox, the circular profile picture and a cached tree of project contents.
 * Login, which the constructor also runs with stored credentials, ends by raising
 * CurrentUserChangedEvent. GetProjectsAsync fills the project-to-contents dictionary that
 * GetProjectContent reads, walking each project's folders so every folder item carries its
 * children in Data.
 */
using GeoDropBoxLogin.Properties;
using CyveVel;
using CyveVel.Model;
using Microsoft.Win32;
using SD = System.Drawing;
using Sys_diag = System.Diagnostics;
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Security.Cryptography;
using System.Text;
using System.Threading.Tasks;

namespace GeoDropBoxLogin.classes
{ 
	internal interface ISDKManager
    {
		/// <summary>
		/// Effettua il login
		/// </summary>
		/// <param name="user">nome utente</param>
		/// <param name="pass">password</param>
		/// <param name="store">salva nel registro</param>
		Task<Communication.ErrorTypes> Login(string user, string pass, bool store);
		bool Logged { get; set; }
	}

	public class SDKManager :ISDKManager
    {
		#region ATTRIBUTES

		private const string REG_KEY = @"SOFTWARE\GeoDropBox";
		private LannoRixAPI apiClient = new LannoRixAPI(Settings.Default.Domain,false);
		private Utente currentUser;
		private Dictionary<Progetto, List<ContenutoDirectory>> PrjFilesDB = new Dictionary<Progetto, List<ContenutoDirectory>>();
		private SD.Image pic = Utility.RectToCircleImage(Resources.genericUser);

		#endregion



		#region CONSTRUCTOR & API

		public SDKManager()
		{
			// The login task is not awaited, so construction returns before authentication ends,
			// and results show through CurrentUserChangedEvent. Missing registry values read as
			// null, which UnprotectPassword passes through.
			var registry = GetRegisterKey(); 
			if(registry != null)
			{
				Login((string)registry.GetValue("User"), UnprotectPassword((string)registry.GetValue("Pass")), true);
				registry.Close();
			}
		}

		public event EventHandler<Utente> CurrentUserChangedEvent;

		/// <summary>
		/// Returns null on any failure, leaving in the dictionary whatever projects were added
		/// before it.
		/// </summary>
		internal async Task<List<Progetto>> GetProjectsAsync()
		{
			try
			{
				var list = await apiClient.GetProgetti(false);
				PrjFilesDB.Clear();
				foreach (var p in list)
				{
					var cd = await Task.Run(() => apiClient.GetContenutoDirectory(p.Id, "/"));
					PrjFilesDB.Add(p, cd);

					await Task.Run(()=> FillArraysRecursiveAsync(cd, p.Id, "/"));
				}
				return list;
			}
			catch (Exception ex)
			{
				Sys_diag.Debug.WriteLine(ex.Message);
				return null;
			}
		}
		/// <summary>
		/// Depth-first: each folder's listing at path + name + "/" (e.g. "/Docs/", then
		/// "/Docs/Sub/") is stored in its Data, as an empty array when null, and is then walked in
		/// turn; files are skipped.
		/// </summary>
		private async Task FillArraysRecursiveAsync(List<ContenutoDirectory> cd, int id, string path)
		{
			if (cd == null)
			{
				return;
			}
			foreach (var item in cd)
			{
				if (!item.IsFile)
				{
					var list = await apiClient.GetContenutoDirectory(id, path + item.Name + "/");
					item.Data = list?.ToArray() ?? new ContenutoDirectory[0];
					await Task.Run(() => FillArraysRecursiveAsync(list, id, path + item.Name + "/"));
				}
			}
		}
		internal async Task CreateNewProjectAsync(Progetto p)
		{
			await apiClient.CreaProgetto((NuovoProgetto)p);
		}
		internal async Task<Stream> DownloadContentAsync(int id, string path, string fileName)
		{
			return await Task.Run(() => apiClient.ScaricaFile(path, fileName, id));
		}

		#endregion

		#region PROPERTIES

		public bool Logged
		{
			get
			{
				return currentUser != null;
			}
			set
			{
			}
		}

		#endregion

		#region UI STUFF

		public string GetNameSurname()
		{
			if (currentUser == null)
			{
				return Languages.ST_NoUser;
			}
			return currentUser.Nome + " " + currentUser.Cognome;
		}

		internal string GetUsername()
		{
			if(currentUser == null)
			{
				return "";
			}
			return currentUser.Username;
		}
		#endregion

		#region USER LOGIN MANAGEMENT
		/// <summary>
		/// Returns INTERNET when the configured domain is unreachable and USERPASS for any
		/// exception from the API login; on those paths currentUser, pic and the registry are left
		/// unchanged.
		/// </summary>
		public async Task<Communication.ErrorTypes> Login(string user,string pass, bool store)
		{
			if(await Task.Run(()=>Communication.CheckConnection()) == false)
			{
				return Communication.ErrorTypes.INTERNET;
			}

			try
			{
				currentUser = await apiClient.Login(user, pass);
			}
			catch (Exception ex)
			{
				Sys_diag.Debug.WriteLine(ex.Message);
				return Communication.ErrorTypes.USERPASS;
			}

			pic = Resources.genericUser;
			if (currentUser.ImmagineProfiloStream != null)
			{
				pic = SD.Image.FromStream(currentUser.ImmagineProfiloStream);
			}

			pic = Utility.RectToCircleImage(pic);

			// With store false, both values are written as empty strings, overwriting any saved
			// credentials.
			SaveInRegistry(store ? user : "", store ? pass :"");
			CurrentUserChangedEvent?.Invoke(this, currentUser);
			return Communication.ErrorTypes.NONE;
		}

		internal void SaveInRegistry(string user,string pass)
		{
			var reg = Registry.CurrentUser.CreateSubKey(REG_KEY); ;
			if (reg != null)
			{
				reg.SetValue("User", user);
				reg.SetValue("Pass", ProtectPassword(pass));
				reg.Close();
			}
		}

		/// <summary>
		/// Encrypts with DPAPI in current-user scope and Base64-encodes the result to fit a
		/// registry string; null or empty input is returned as-is.
		/// </summary>
		private static string ProtectPassword(string pass)
		{
			if (string.IsNullOrEmpty(pass))
			{
				return pass;
			}
			var data = ProtectedData.Protect(Encoding.UTF8.GetBytes(pass), null, DataProtectionScope.CurrentUser);
			return Convert.ToBase64String(data);
		}

		/// <summary>
		/// Text that is not Base64 or cannot be decrypted for this user comes back unchanged
		/// instead of throwing.
		/// </summary>
		private static string UnprotectPassword(string stored)
		{
			if (string.IsNullOrEmpty(stored))
			{
				return stored;
			}
			try
			{
				var data = ProtectedData.Unprotect(Convert.FromBase64String(stored), null, DataProtectionScope.CurrentUser);
				return Encoding.UTF8.GetString(data);
			}
			catch (FormatException)
			{
				return stored;
			}
			catch (CryptographicException)
			{
				return stored;
			}
		}

		internal RegistryKey GetRegisterKey()
		{
			return Registry.CurrentUser.OpenSubKey(REG_KEY);
		}
		internal void ClearUser()
		{
			currentUser = null;
			pic = Utility.RectToCircleImage(Resources.genericUser);
			CurrentUserChangedEvent?.Invoke(this, currentUser);
		}

		#endregion

		public SD.Image GetImage()
		{
			return pic;
		}

		/// <summary>
		/// async void: callers cannot await it, and failures only reach the debug output.
		/// </summary>
		internal async void UploadFile(Func<Stream> getStream, int projectID, string fileName, string path)
		{
			try
			{
				await apiClient.CaricaFile(getStream, fileName, path, projectID);
			}
			catch (Exception ex)
			{
				Sys_diag.Debug.WriteLine(ex.Message);
			}
		}

		/// <summary>
		/// Null when the project is not a cache key, for example before GetProjectsAsync completes.
		/// </summary>
		internal List<ContenutoDirectory> GetProjectContent(Progetto p)
		{
			PrjFilesDB.TryGetValue(p, out var lst);
			return lst;
		}
	}
}
