// Stand-in for the cloud projects service that 013_CyveVel's LannoRixAPI calls: an HTTP server on
// 127.0.0.1 answering its api/account, api/project and api/Attachments calls, keeping users, projects
// and files in a folder (users.json, projects.json, files/<project id>/...). Sign-in is plain: the
// accounts are the entries of users.json (a "demo" account with password "demo" is written when the
// file is missing); a login returns a random token that the other calls need as a Bearer header and
// that api/account/RefreshToken exchanges for a new one once it has expired.
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Text;
using System.Threading;

namespace GeoDropBoxServer
{
    public class Server
    {
        private readonly HttpListener listener = new HttpListener();
        private readonly string dataDir;
        private readonly Dictionary<string, KeyValuePair<string, DateTime>> tokens = new Dictionary<string, KeyValuePair<string, DateTime>>();
        private readonly object storeLock = new object();

        /// <summary>How long a token is accepted before it must be refreshed.</summary>
        public TimeSpan TokenLife = TimeSpan.FromMinutes(15);

        public Server(int port, string dataDir)
        {
            this.dataDir = Path.GetFullPath(dataDir);
            listener.Prefixes.Add($"http://127.0.0.1:{port}/");
            Directory.CreateDirectory(this.dataDir);
            if (!File.Exists(StoreFile("users")))
                File.WriteAllText(StoreFile("users"), "[{\"id\":1,\"username\":\"demo\",\"password\":\"demo\",\"firstName\":\"Demo\",\"lastName\":\"User\"}]");
        }

        public void Start()
        {
            listener.Start();
            new Thread(() =>
            {
                while (true)
                {
                    HttpListenerContext c;
                    try { c = listener.GetContext(); } catch (Exception) { return; }
                    ThreadPool.QueueUserWorkItem(_ => Handle(c));
                }
            }) { IsBackground = true }.Start();
        }

        public void Stop()
        {
            listener.Close();
        }

        private string StoreFile(string name) => Path.Combine(dataDir, name + ".json");

        private JArray Read(string name) => File.Exists(StoreFile(name)) ? JArray.Parse(File.ReadAllText(StoreFile(name))) : new JArray();

        private void Handle(HttpListenerContext c)
        {
            var res = c.Response;
            try
            {
                string[] path = c.Request.Url.AbsolutePath.ToLowerInvariant().Split(new[] { '/' }, StringSplitOptions.RemoveEmptyEntries);
                string route = string.Join("/", path.Take(3));
                string body = c.Request.ContentType != null && c.Request.ContentType.StartsWith("multipart") ? null
                    : new StreamReader(c.Request.InputStream, Encoding.UTF8).ReadToEnd();
                if (path.Length == 0)
                    Reply(res, 200, "GeoDropBox stand-in");
                else if (route == "api/account/authenticate")
                    Authenticate(res, JObject.Parse(body));
                else if (route == "api/account/refreshtoken")
                    Refresh(res, System.Web.HttpUtility.ParseQueryString(body)["AccessToken"]);
                else
                {
                    string user = UserOf(c.Request.Headers["Authorization"]);
                    if (user == null)
                        Reply(res, 401, "");
                    else if (route == "api/project/getsavedprojects")
                        Reply(res, 200, Projects(user, c.Request.QueryString["SearchFavorites"] == "True"));
                    else if (route == "api/project/create")
                        CreateProject(res, user, JObject.Parse(body));
                    else if (route == "api/project/setprojectasfavourite" && path.Length == 5)
                        SetFavourite(res, user, int.Parse(path[3]), bool.Parse(path[4]));
                    else if (route == "api/attachments/uploadprojectfile")
                        Upload(res, user, c.Request);
                    else if (route == "api/attachments/download")
                        Download(res, user, JObject.Parse(body));
                    else if (route == "api/attachments/fileoperations")
                        Listing(res, user, JObject.Parse(body));
                    else
                        Reply(res, 404, "");
                }
            }
            catch (Exception ex)
            {
                Reply(res, 500, ex.Message);
            }
            finally
            {
                res.Close();
            }
        }

        private static void Reply(HttpListenerResponse res, int status, object content)
        {
            res.StatusCode = status;
            byte[] bytes = content as byte[] ?? Encoding.UTF8.GetBytes(content as string ?? JsonConvert.SerializeObject(content));
            res.ContentType = content is byte[] ? "application/octet-stream" : content is string ? "text/plain" : "application/json";
            res.OutputStream.Write(bytes, 0, bytes.Length);
        }

        private string NewToken(string user)
        {
            string token = Guid.NewGuid().ToString("N");
            lock (tokens)
                tokens[token] = new KeyValuePair<string, DateTime>(user, DateTime.UtcNow + TokenLife);
            return token;
        }

        private string UserOf(string authorization)
        {
            if (authorization == null || !authorization.StartsWith("Bearer "))
                return null;
            lock (tokens)
                return tokens.TryGetValue(authorization.Substring(7), out var t) && t.Value > DateTime.UtcNow ? t.Key : null;
        }

        private void Authenticate(HttpListenerResponse res, JObject login)
        {
            var u = Read("users").FirstOrDefault(x => (string)x["username"] == (string)login["Username"] && (string)x["password"] == (string)login["Password"]);
            if (u == null)
            {
                Reply(res, 400, new { message = "Username or password is incorrect" });
                return;
            }
            Reply(res, 200, new { id = (int)u["id"], firstName = (string)u["firstName"], lastName = (string)u["lastName"], username = (string)u["username"],
                jwtToken = NewToken((string)u["username"]), immagineProfilo = (string)u["immagineProfilo"] });
        }

        /// <summary>A known token, expired or not, is exchanged for a new one and stops working.</summary>
        private void Refresh(HttpListenerResponse res, string token)
        {
            string user;
            lock (tokens)
            {
                if (token == null || !tokens.TryGetValue(token, out var t))
                {
                    Reply(res, 400, new { message = "Invalid token" });
                    return;
                }
                tokens.Remove(token);
                user = t.Key;
            }
            Reply(res, 200, new { jwtToken = NewToken(user) });
        }

        private JArray Projects(string user, bool favouritesOnly)
        {
            lock (storeLock)
                return new JArray(Read("projects").Where(p => (string)p["Owner"] == user && (!favouritesOnly || (bool)p["IsPreferito"])));
        }

        private void CreateProject(HttpListenerResponse res, string user, JObject project)
        {
            lock (storeLock)
            {
                var all = Read("projects");
                project["Id"] = all.Count == 0 ? 1 : all.Max(p => (int)p["Id"]) + 1;
                project["Owner"] = user;
                all.Add(project);
                File.WriteAllText(StoreFile("projects"), all.ToString());
            }
            Directory.CreateDirectory(ProjectPath(user, (int)project["Id"], "/"));
            Reply(res, 200, project);
        }

        private void SetFavourite(HttpListenerResponse res, string user, int id, bool favourite)
        {
            lock (storeLock)
            {
                var all = Read("projects");
                var p = all.FirstOrDefault(x => (int)x["Id"] == id && (string)x["Owner"] == user);
                if (p == null)
                {
                    Reply(res, 404, "");
                    return;
                }
                p["IsPreferito"] = favourite;
                File.WriteAllText(StoreFile("projects"), all.ToString());
            }
            Reply(res, 200, "");
        }

        /// <summary>
        /// The folder of a path inside a project of the user; null when the project is not the
        /// user's or the path leads out of the project.
        /// </summary>
        private string ProjectPath(string user, int id, string path)
        {
            if (!Projects(user, false).Any(p => (int)p["Id"] == id))
                return null;
            string root = Path.Combine(dataDir, "files", id.ToString());
            string full = Path.GetFullPath(Path.Combine(root, (path ?? "").Trim('/')));
            return full == root || full.StartsWith(root + Path.DirectorySeparatorChar) ? full : null;
        }

        private void Upload(HttpListenerResponse res, string user, HttpListenerRequest req)
        {
            var content = new StreamContent(req.InputStream);
            content.Headers.ContentType = MediaTypeHeaderValue.Parse(req.ContentType);
            var parts = content.ReadAsMultipartAsync().Result.Contents;
            Func<string, HttpContent> part = name => parts.FirstOrDefault(x => x.Headers.ContentDisposition.Name.Trim('"') == name);
            string folder = ProjectPath(user, int.Parse(part("ProjectId").ReadAsStringAsync().Result), part("path").ReadAsStringAsync().Result);
            if (folder == null)
            {
                Reply(res, 404, "");
                return;
            }
            Directory.CreateDirectory(folder);
            foreach (var file in parts.Where(x => x.Headers.ContentDisposition.Name.Trim('"') == "uploadFiles"))
                File.WriteAllBytes(Path.Combine(folder, Path.GetFileName(file.Headers.ContentDisposition.FileName.Trim('"'))), file.ReadAsByteArrayAsync().Result);
            Reply(res, 200, "");
        }

        private void Download(HttpListenerResponse res, string user, JObject request)
        {
            string folder = ProjectPath(user, int.Parse((string)request["ProjectId"]), (string)request["RootPath"]);
            string file = folder == null ? null : Path.Combine(folder, Path.GetFileName((string)request["Names"][0]));
            if (file == null || !File.Exists(file))
                Reply(res, 404, "");
            else
                Reply(res, 200, File.ReadAllBytes(file));
        }

        /// <summary>Only the "read" action, which lists a folder, is answered.</summary>
        private void Listing(HttpListenerResponse res, string user, JObject request)
        {
            string folder = ProjectPath(user, int.Parse((string)request["ProjectId"]), (string)request["path"]);
            if ((string)request["action"] != "read" || folder == null || !Directory.Exists(folder))
            {
                Reply(res, 404, "");
                return;
            }
            var files = new DirectoryInfo(folder).GetFileSystemInfos().OrderBy(x => x.Name)
                .Select(x => new { name = x.Name, isFile = x is FileInfo, size = (x as FileInfo)?.Length ?? 0, dateModified = x.LastWriteTimeUtc });
            Reply(res, 200, new { cwd = new { name = Path.GetFileName(folder), isFile = false }, files });
        }
    }
}
