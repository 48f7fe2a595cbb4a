/*
 * Lists items and folders from a remote service's item endpoints. Each public method builds a
 * parameter dictionary holding a JSON format flag and the value of HD.B as access_token, then
 * turns it into a query string with ZhOutilities.QueryStr. It sends one request on a fresh
 * HttpClient and reads the body as text. On a success status the body becomes a typed metadata
 * object whose JSON property also holds the parsed raw body. On failure the method throws the
 * exception built by ExceptionCls.CreateException, passing a message and the numeric status code
 * as a string. The methods share no instance state, but each one resets the process-wide TLS
 * setting before it sends.
 */
using A;
using Microsoft.VisualBasic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using System.Web;

namespace PrireLor.ZohoDocsSDK
{
    /// <summary>
    /// Implements IListing; every method is independent and can be called in any order, since
    /// nothing is kept between calls.
    /// </summary>
    public class Listing : IListing
    {
        /// <summary>
        /// Requests the item list, optionally filtered by category and paged; page and per_page are
        /// passed through as raw strings without validation.
        /// </summary>
        public async Task<JSON_FilesMetadata> GetFilesListAsync(ZhOutilities.Category category = ZhOutilities.Category._ALL_, string page = null, string per_page = null)
        {
            // ServicePointManager.SecurityProtocol is static, so this assignment affects every
            // connection in the process and replaces any other protocol flags set elsewhere.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;

            Dictionary<string, string> Parametrs = new Dictionary<string, string>();
            Parametrs.Add("api_format", "json");
            Parametrs.Add("access_token", HD.B);

            // _ALL_ means no filter, so the parameter is left out entirely; any other value is
            // sent by its enum member name from ToString.
            if (category != ZhOutilities.Category._ALL_)
                Parametrs.Add("category", category.ToString());

            // A null page or per_page leaves that parameter out. For example, the defaults plus
            // page "2" send only api_format, access_token and page.
            if (page != null)
                Parametrs.Add("page", page);

            if (per_page != null)
                Parametrs.Add("per_page", per_page);

            using (HttpClient httpClient = new HttpClient())
            {
                HttpRequestMessage RequestList = new HttpRequestMessage();
                RequestList.RequestUri = new Uri("items" + ZhOutilities.QueryStr(Parametrs));
                RequestList.Method = HttpMethod.Get;

                using (HttpResponseMessage Response = await httpClient.SendAsync(RequestList).ConfigureAwait(false))
                {
                    using (HttpContent Content = Response.Content)
                    {
                        string responseStringResult = await Content.ReadAsStringAsync();
                        // Deserialization happens before the status check, so an error body is
                        // also parsed into JSON_FilesMetadata; that result is only returned on
                        // success.
                        JSON_FilesMetadata JSON_Data = JsonConvert.DeserializeObject<JSON_FilesMetadata>(responseStringResult);

                        if (Response.IsSuccessStatusCode)
                        {
                            // Keeping the parsed raw body lets callers read fields that the typed
                            // model does not map.
                            JSON_Data.JSON = JToken.Parse(responseStringResult);
                            return JSON_Data;
                        }
                        else
                        {
                            // The error body is expected to be a JSON object; if it has no
                            // "message" field, the string cast yields null and the exception gets
                            // a null message.
                            JObject Message = JObject.Parse(responseStringResult);
                            string Err_message = (string)Message["message"];

                            // Conversions.ToString turns the status number into text, for example
                            // 404 becomes "404".
                            throw ExceptionCls.CreateException(Err_message, Conversions.ToString((int)Response.StatusCode));
                        }
                    }
                }
            }
        }

        /// <summary>
        /// POSTs a file id to the parents endpoint and reduces the returned array to a list of
        /// parent ids.
        /// </summary>
        public async Task<JSON_FoldersMetadata> GetFoldersListAsync(string file_id)
        {
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;

            Dictionary<string, string> Parametrs = new Dictionary<string, string>();
            Parametrs.Add("api_format", "json");
            Parametrs.Add("access_token", HD.B);
            Parametrs.Add("file_id", file_id);

            using (HttpClient httpClient = new HttpClient())
            {
                HttpRequestMessage RequestList = new HttpRequestMessage();
                RequestList.RequestUri = new Uri("items/parents" + ZhOutilities.QueryStr(Parametrs));
                RequestList.Method = HttpMethod.Post;

                using (HttpResponseMessage Response = await httpClient.SendAsync(RequestList).ConfigureAwait(false))
                {
                    using (HttpContent Content = Response.Content)
                    {
                        string responseStringResult = await Content.ReadAsStringAsync();

                        if (Response.IsSuccessStatusCode)
                        {
                            // The success body is read as a JSON array whose first element is not
                            // an id entry and whose remaining elements are themselves arrays.
                            List<object> JSON_Data = JsonConvert.DeserializeObject<List<object>>(responseStringResult);

                            List<object> folder_id = new List<object>();
                            foreach (object item in JSON_Data)
                            {
                                // Skips only the first element of the top-level array.
                                if (item == JSON_Data.First())
                                    continue;

                                // Each remaining element is re-serialized and parsed as a list,
                                // and its first entry is taken as the id. For example, [[...],
                                // ["a", ...], ["b", ...]] yields the ids "a" and "b".
                                List<object> mas = JsonConvert.DeserializeObject<List<object>>(item.ToString());
                                folder_id.Add(mas[0].ToString());
                            }

                            // The collected ids are joined with commas and spliced into the
                            // resource_id of a single folders entry, and code is fixed to "0". The
                            // result is then deserialized like a real response.
                            string strJSON = $@"
                            {{
                              ""code"": ""0"",
                              ""folders"": [
                                {{
                                  ""resource_id"": {{
                                      {string.Join(",", folder_id)}
                                  }}
                                }}
                              ]
                            }}";

                            JSON_FoldersMetadata Response_JSON = JsonConvert.DeserializeObject<JSON_FoldersMetadata>(strJSON);
                            // JSON keeps the original array body, not the synthesized text.
                            Response_JSON.JSON = JToken.Parse(responseStringResult);

                            return Response_JSON;
                        }
                        else
                        {
                            // Unlike the other methods, the error body is not parsed here; the
                            // status code's enum name, such as "NotFound", serves as the message.
                            throw ExceptionCls.CreateException(Response.StatusCode.ToString(), Conversions.ToString((int)Response.StatusCode));
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Lists the parents of one folder. A call with only a folder id binds to this overload,
        /// because C# prefers the candidate that needs no default arguments filled in.
        /// </summary>
        public async Task<JSON_FilesFoldersMetadata> GetSubfolderListAsync(string folderID)
        {
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;

            Dictionary<string, string> Parametrs = new Dictionary<string, string>();
            Parametrs.Add("api_format", "json");
            Parametrs.Add("access_token", HD.B);

            using (HttpClient httpClient = new HttpClient())
            {
                HttpRequestMessage RequestSubfolders = new HttpRequestMessage();
                // The folder id is added to the URI as folder_id[] after the QueryStr output,
                // using a leading ampersand, rather than being placed in the parameter dictionary.
                RequestSubfolders.RequestUri = new Uri("items/parents" + ZhOutilities.QueryStr(Parametrs) + string.Format("&folder_id[]={0}", folderID));
                RequestSubfolders.Method = HttpMethod.Get;

                using (HttpResponseMessage Response = await httpClient.SendAsync(RequestSubfolders).ConfigureAwait(false))
                {
                    using (HttpContent Content = Response.Content)
                    {
                        string responseStringResult = await Content.ReadAsStringAsync();

                        if (Response.IsSuccessStatusCode)
                        {
                            JSON_FilesFoldersMetadata JSON_Data = JsonConvert.DeserializeObject<JSON_FilesFoldersMetadata>(responseStringResult);
                            JSON_Data.JSON = JToken.Parse(responseStringResult);

                            return JSON_Data;
                        }
                        else
                        {
                            JObject Message = JObject.Parse(responseStringResult);
                            string Err_message = (string)Message["message"];

                            throw ExceptionCls.CreateException(Err_message, Conversions.ToString((int)Response.StatusCode));
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Reaches this overload only when page or per_page is given. It queries the resources
        /// endpoint with the folder id sent under the file_id key.
        /// </summary>
        public async Task<JSON_FilesFoldersMetadata> GetSubfolderListAsync(string folderID, int page = 0, int per_page = 3000)
        {
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;

            Dictionary<string, string> Parametrs = new Dictionary<string, string>();
            Parametrs.Add("api_format", "json");
            Parametrs.Add("access_token", HD.B);
            Parametrs.Add("file_id", folderID);

            using (HttpClient httpClient = new HttpClient())
            {
                HttpRequestMessage RequestSubfolders = new HttpRequestMessage();
                RequestSubfolders.RequestUri = new Uri("items/parents/resources" + ZhOutilities.QueryStr(Parametrs));
                RequestSubfolders.Method = HttpMethod.Get;

                using (HttpResponseMessage Response = await httpClient.SendAsync(RequestSubfolders).ConfigureAwait(false))
                {
                    using (HttpContent Content = Response.Content)
                    {
                        string responseStringResult = await Content.ReadAsStringAsync();

                        if (Response.IsSuccessStatusCode)
                        {
                            JSON_FilesFoldersMetadata JSON_Data = JsonConvert.DeserializeObject<JSON_FilesFoldersMetadata>(responseStringResult);
                            JSON_Data.JSON = JToken.Parse(responseStringResult);

                            return JSON_Data;
                        }
                        else
                        {
                            JObject Message = JObject.Parse(responseStringResult);
                            var Err_message = Message["message"];

                            throw ExceptionCls.CreateException((string)Err_message, Conversions.ToString((int)Response.StatusCode));
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Queries the same resources endpoint as the paged overload but sends no file_id, so the
        /// service decides which items are returned.
        /// </summary>
        public async Task<JSON_FilesFoldersMetadata> GetRootFolderListAsync()
        {
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;

            Dictionary<string, string> Parametrs = new Dictionary<string, string>();
            Parametrs.Add("api_format", "json");
            Parametrs.Add("access_token", HD.B);

            using (HttpClient httpClient = new HttpClient())
            {
                HttpRequestMessage RequestRoot = new HttpRequestMessage();
                RequestRoot.RequestUri = new Uri("items/parents/resources" + ZhOutilities.QueryStr(Parametrs));
                RequestRoot.Method = HttpMethod.Get;

                using (HttpResponseMessage Response = await httpClient.SendAsync(RequestRoot).ConfigureAwait(false))
                {
                    using (HttpContent Content = Response.Content)
                    {
                        string responseStringResult = await Content.ReadAsStringAsync();

                        if (Response.IsSuccessStatusCode)
                        {
                            JSON_FilesFoldersMetadata JSON_Data = JsonConvert.DeserializeObject<JSON_FilesFoldersMetadata>(responseStringResult);
                            JSON_Data.JSON = JToken.Parse(responseStringResult);

                            return JSON_Data;
                        }
                        else
                        {
                            JObject Message = JObject.Parse(responseStringResult);
                            // Same error path as the other methods: the message is read from the
                            // error body, and the status number is passed as text.
                            string Err_message = (string)Message["message"];

                            throw ExceptionCls.CreateException(Err_message, Conversions.ToString((int)Response.StatusCode));
                        }
                    }
                }
            }
        }
    }
}
