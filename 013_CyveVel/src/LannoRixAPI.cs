/*
 * Wraps the project archive's HTTP endpoints: Login obtains a token and the user's profile, and
 * the other calls list, create and favourite projects, list directories, and upload or download
 * files. Login and RefreshToken each post with a throwaway HttpClient, while the remaining calls
 * go through RetryAsync and the shared static client. RetryAsync copies the instance token into an
 * AsyncLocal before sending; on a 401 it refreshes the token once and repeats the request. Each
 * public call turns a non-success status into a plain Exception whose message is "Errore" followed
 * by the status name, e.g. "Errore NotFound".
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System;
using System.Collections.Generic;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Threading;
using System.Threading.Tasks;

namespace CyveVel
{
    /// <summary>
    /// Client for the project archive; every call after Login depends on the token it stores, and
    /// calls through RetryAsync share one static HttpClient, whose handler sets the Authorization
    /// header on each request from the token of the call that sent it.
    /// </summary>
    public class LannoRixAPI
    {
        /// <summary>
        /// Base address to which each endpoint path is appended by plain string concatenation, so
        /// it must end with a slash, as the default does.
        /// </summary>
        public string Domain;
        /// <summary>
        /// Token from the last Login or RefreshToken; it belongs to the instance, while
        /// requestToken and httpClient are static and shared by every instance.
        /// </summary>
        private string token;
        public string EndpointLogin = "api/account/Authenticate";
        /// <summary>
        /// Static so the handler, which holds no reference to an instance, can read it; AsyncLocal
        /// keeps each call flow's value apart.
        /// </summary>
        private static readonly AsyncLocal<string> requestToken = new AsyncLocal<string>();
        private static readonly HttpClient httpClient = new HttpClient(new BearerHandler());

        private class BearerHandler : DelegatingHandler
        {
            public BearerHandler() : base(new HttpClientHandler()) { }

            protected override Task<HttpResponseMessage> SendAsync(HttpRequestMessage request, CancellationToken cancellationToken)
            {
                // Replaces any Authorization header the request already had.
                request.Headers.Authorization = new AuthenticationHeaderValue("Bearer", requestToken.Value);
                return base.SendAsync(request, cancellationToken);
            }
        }

        public LannoRixAPI(string domain = "https://projects.example/", bool logEnabled = false)
        {
            this.Domain = domain;
        }

        public async Task<Model.Utente> Login(string username, string password)
        {
            string endpointURL = Domain + EndpointLogin;

            var httpContent = new StringContent(JsonConvert.SerializeObject(new { Username = username, Password = password }), System.Text.Encoding.UTF8, "application/json");

            // A fresh client without BearerHandler, so this request carries no Authorization
            // header.
            using (var httpClient = new HttpClient())
            {

                try
                {
                    var httpResponse = await httpClient.PostAsync(endpointURL, httpContent);

                    if (httpResponse.IsSuccessStatusCode)
                    {
                        var resp = await httpResponse.Content.ReadAsStringAsync();

                        // Read as dynamic, so each field is looked up by its JSON name at run time
                        // and converted to the target property's type on assignment.
                        dynamic jsonResp = JObject.Parse(resp);


                        Model.Utente nuovoUtente = new Model.Utente()
                        {
                            Id = jsonResp.id,
                            Nome = jsonResp.firstName,
                            Cognome = jsonResp.lastName,
                            Token = jsonResp.jwtToken
                        };

                        nuovoUtente.Username = username;
                        // Stored so that later calls through RetryAsync, and RefreshToken, send
                        // this token.
                        token = jsonResp.jwtToken;
                        // The profile image arrives as a Base64 string; when the field is absent
                        // or null, no stream is attached.
                        string imageUrl = jsonResp.immagineProfilo;
                        if(imageUrl != null)
                        {
                            var byteArray = Convert.FromBase64String(imageUrl);
                            var stream = new System.IO.MemoryStream(byteArray);
                            stream.Position = 0;
                            nuovoUtente.ImmagineProfiloStream = stream;
                        }
                        return nuovoUtente;
                    }
                    else
                    {
                        throw new Exception(string.Format("Errore {0}", httpResponse.StatusCode));
                    }

                }
                catch (Exception e)
                {
                    throw e;
                }
            }

        }

        /// <summary>
        /// Exchanges the current token for a new one by posting it as the form field AccessToken;
        /// on success it overwrites token, otherwise it throws, and RetryAsync lets that exception
        /// propagate.
        /// </summary>
        async Task RefreshToken()
        {
            string endpointURL = Domain + "api/account/RefreshToken";
            var httpContent = new FormUrlEncodedContent(new Dictionary<string, string> { { "AccessToken", token } });

            using (var httpClient = new HttpClient())
            {
                try
                {
                    var httpResponse = await httpClient.PostAsync(endpointURL, httpContent);

                    var response = await httpResponse.Content.ReadAsStringAsync();

                    if (httpResponse.IsSuccessStatusCode)
                    {
                        dynamic jsonResp = JObject.Parse(response);
                       
                        token = jsonResp.jwtToken;
                            
                    }
                    else
                    {
                        throw new Exception(string.Format("Errore {0}", httpResponse.StatusCode));
                    }

                }
                catch (Exception e)
                {
                    throw e;
                }
            }
        }




        /// <summary>
        /// Runs func at most twice: once, and again only when the first response is 401
        /// Unauthorized, after a refresh. A second 401, or any other status, is returned unchanged.
        /// Every caller builds its content inside the lambda, so the retry sends a new request.
        /// </summary>
        private async Task<HttpResponseMessage> RetryAsync(Func<Task<HttpResponseMessage>> func)
        {
            // Sets the token for this call's flow only; the handler puts it on each request this
            // call sends, so concurrent calls do not see each other's token.
            requestToken.Value = token;

            HttpResponseMessage response = await func();
            if (response.StatusCode == System.Net.HttpStatusCode.Unauthorized)
            {
                // If the refresh throws, the exception propagates and the first 401 response is
                // dropped.
                await RefreshToken();

                // The token is set again because RefreshToken has replaced it.
                requestToken.Value = token;

                response = await func();
            }

            return response;
        }

        public async Task<List<Model.Progetto>> GetProgetti(bool soloPreferiti = false)
        {
            string endpointURL = Domain + "api/project/GetSavedProjects/";

            try
            {
                // The bool is formatted by interpolation, so soloPreferiti false sends
                // ?SearchFavorites=False.
                var httpResponse = await RetryAsync(() => httpClient.GetAsync(endpointURL + $"?SearchFavorites={soloPreferiti}"));

                var response = await httpResponse.Content.ReadAsStringAsync();

                if (httpResponse.IsSuccessStatusCode)
                {
                    // A JSON array becomes the list; an empty array gives an empty list.
                    return JsonConvert.DeserializeObject<List<Model.Progetto>>(response);
                }
                else
                {
                    throw new Exception(string.Format("Errore {0}", httpResponse.StatusCode));
                }

            }
            catch (Exception e)
            {
                throw e;
            }
        }

        public async Task<Model.Progetto> CreaProgetto(Model.NuovoProgetto progetto)
        {
            string endpointURL = Domain + "api/project/Create";

            try
            {
                // Every NuovoProgetto property is sent under its C# name, including nulls and the
                // zero default of unset coordinates.
                string stringPayload = JsonConvert.SerializeObject(progetto);

                var httpResponse = await RetryAsync(() => httpClient.PostAsync(endpointURL, new StringContent(stringPayload, System.Text.Encoding.UTF8, "application/json")));

                var response = await httpResponse.Content.ReadAsStringAsync();

                if (httpResponse.IsSuccessStatusCode)
                {
                    // Read as a Progetto, so the result carries the Id along with the creation
                    // fields.
                    return JsonConvert.DeserializeObject<Model.Progetto>(response);
                }
                else
                {
                    throw new Exception(string.Format("Errore {0}", httpResponse.StatusCode));
                }

            }
            catch (Exception e)
            {
                throw e;
            }
        }


        /// <summary>
        /// getStream is called once per attempt, so after a 401 and refresh it must return a stream
        /// that reads from the beginning again, such as a freshly opened file.
        /// </summary>
        public async Task CaricaFile(Func<System.IO.Stream> getStream, string filename, string percorso, int idProgetto)
        {
            string endpointURL = Domain + "api/Attachments/UploadProjectFile";
            try
            {


                // Form fields sent as text parts alongside the file; idProgetto 7 is sent as "7".
                var values = new Dictionary<string, string>
                        {
                            { "ProjectId", idProgetto.ToString() },
                            { "path", percorso },
                        };

                


                var httpResponse = await RetryAsync(() => { 
                    var multiContent = new MultipartFormDataContent();

                    foreach (var keyValues in values)
                    {
                        multiContent.Add(new StringContent(keyValues.Value), keyValues.Key);
                    }

                    // Only the file name travels in the part header: "/tmp/scavi/rilievo.pdf" is
                    // sent as "rilievo.pdf", and the target folder comes from percorso.
                    multiContent.Add(new StreamContent(getStream()), "uploadFiles", System.IO.Path.GetFileName(filename));

                    return httpClient.PostAsync(endpointURL, multiContent); 
                
                
                
                });

                var response = await httpResponse.Content.ReadAsStringAsync();

                if (!httpResponse.IsSuccessStatusCode)
                {
                    throw new Exception(string.Format("Errore {0}", httpResponse.StatusCode));
                }

            }
            catch (Exception e)
            {
                throw e;
            }
        }

        public async Task<System.IO.Stream> ScaricaFile(string percorso, string filename, int idProgetto)
        {
            string endpointURL = Domain + "api/Attachments/Download";

            try
            {
                // Serialized once, before RetryAsync, so after a refresh the Token field still
                // holds the earlier token while the Authorization header carries the new one.
                string stringPayload = JsonConvert.SerializeObject(new { 
                    Token = token,
                    ProjectId = idProgetto.ToString(),
                    RootPath = percorso,
                    Names = new string[] { filename }
                });


                var httpResponse = await RetryAsync(() => httpClient.PostAsync(endpointURL, new StringContent(stringPayload, System.Text.Encoding.UTF8, "application/json")));

                if (httpResponse.IsSuccessStatusCode)
                {
                    // On success the body is handed back as a stream for the caller to read.
                    return await httpResponse.Content.ReadAsStreamAsync();
                    
                }
                else
                {
                    var response = await httpResponse.Content.ReadAsStringAsync();

                    throw new Exception(string.Format("Errore {0}", httpResponse.StatusCode));
                }

            }
            catch (Exception e)
            {
                throw e;
            }
        }


        public async Task SetProgettoPreferito(int idProgetto, bool preferito)
        {
            // Both values go in the path: idProgetto 42 with preferito true gives
            // .../SetProjectAsFavourite/42/True.
            string endpointURL = Domain + $"api/Project/SetProjectAsFavourite/{idProgetto}/{preferito}";

            try
            {

                // A PUT with an empty JSON body; the data is already in the URL.
                var httpResponse = await RetryAsync(() => httpClient.PutAsync(endpointURL, new StringContent("", System.Text.Encoding.UTF8, "application/json")));

                var response = await httpResponse.Content.ReadAsStringAsync();

                if (!httpResponse.IsSuccessStatusCode)
                {
                    throw new Exception(string.Format("Errore {0}", httpResponse.StatusCode));
                }

            }
            catch (Exception e)
            {
                throw e;
            }
        }


        public async Task<List<Model.ContenutoDirectory>> GetContenutoDirectory(int idProgetto, string percorso)
        {
            string endpointURL = Domain + "api/Attachments/FileOperations/";

            try
            {

                // Asks the server to list percorso within project idProgetto, without hidden
                // items.
                string stringPayload = JsonConvert.SerializeObject(new
                {
                    action = "read",
                    ProjectId = idProgetto.ToString(),
                    path = percorso,
                    showHiddenItems = false
                });

                

                var httpResponse = await RetryAsync(() => httpClient.PostAsync(endpointURL, new StringContent(stringPayload, System.Text.Encoding.UTF8, "application/json")));

                var response = await httpResponse.Content.ReadAsStringAsync();

                if (httpResponse.IsSuccessStatusCode)
                {
                    // Newtonsoft matches Files to the JSON name regardless of case; a reply
                    // without it yields null.
                    var jsonResp = JsonConvert.DeserializeObject<Model.ListaContenutoDirectory>(response);

                    return jsonResp.Files;
                }
                else
                {
                    throw new Exception(string.Format("Errore {0}", httpResponse.StatusCode));
                }

            }
            catch (Exception e)
            {
                throw e;
            }

        }



    }
}
