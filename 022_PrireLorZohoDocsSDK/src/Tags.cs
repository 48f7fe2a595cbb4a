/*
 * Wraps tag operations of a remote document service as async methods that return typed JSON
 * results. Every method follows the same path: it forces TLS 1.2, builds a query dictionary with
 * action and output keys plus any resource and tag values, and sends it with a new HttpClient to
 * an endpoint constant on Tags. It then reads the whole body and deserializes it. On a success
 * status it attaches the parsed token to the result; otherwise it throws an exception from
 * ExceptionCls carrying the status code as text. No state is kept between calls, so they can run
 * in any order.
 */
using PrireLor.ZohoDocsSDK.JSON;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System;
using System.Collections.Generic;
using System.Net;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Threading.Tasks;

namespace PrireLor.ZohoDocsSDK
{
    public partial class Tags : ITags
    {
        /// <summary>
        /// Sends a GET that carries only the action and output keys, with no resource id or tag, to
        /// the SDK_TAG endpoint.
        /// </summary>
        public virtual async Task<JSON_ListTags> ListAsync()
        {
            // This setting is process-wide, so it changes the allowed protocol for every other
            // connection in the application, not just this client. Each method repeats it, so it
            // holds even if another caller changed it in between.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
            Dictionary<string, string> _query = new Dictionary<string, string>();
            _query.Add("action", "ADDFILETOTAG");
            _query.Add("output", OUTPUT.JSON);

            using (HttpClient _webclient = new HttpClient())
            {
                HttpRequestMessage _httpreq = new HttpRequestMessage();
                // The URI is the endpoint constant with the string from ZhOutilities.QueryStr
                // appended directly. If that combined string is not a valid absolute URI, the Uri
                // constructor throws before any request is sent.
                _httpreq.RequestUri = new Uri(Tags.SDK_TAG + ZhOutilities.QueryStr(_query));
                _httpreq.Method = HttpMethod.Get;
                // ResponseContentRead makes SendAsync complete only after the whole body is
                // buffered, so the later ReadAsStringAsync does not wait on the network.
                using (HttpResponseMessage _httpresp = await _webclient.SendAsync(_httpreq, HttpCompletionOption.ResponseContentRead).ConfigureAwait(false))
                {
                    using (HttpContent _response = _httpresp.Content)
                    {
                        string _strreponse = await _response.ReadAsStringAsync();
                        // The body is deserialized before the status is checked. An error reply
                        // that is not JSON therefore throws from Json.NET rather than reaching the
                        // exception branch below.
                        JSON_ListTags _jsontag = JsonConvert.DeserializeObject<JSON_ListTags>(_strreponse);
                        if (_httpresp.IsSuccessStatusCode)
                        {
                            // Keeps the full parsed tree on the result, so callers can read fields
                            // that the typed class does not map.
                            _jsontag.JSON = JToken.Parse(_strreponse);
                            return _jsontag;
                        }
                        else
                        {
                            JObject _jsonresult = JObject.Parse(_strreponse);
                            // The error text is read from a freshly parsed JObject under the key
                            // INFO.MESSAGE, not from the typed result.
                            string _jsonmsg = (string)_jsonresult[INFO.MESSAGE];
                            // The status is cast to int and then turned into text, so a 404 reply
                            // passes "404".
                            throw ExceptionCls.CreateException(_jsonmsg, Conversions.ToString((int)_httpresp.StatusCode));
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Tags one resource with a single tag value and sends it as a POST to SDK_ADDFILETAG.
        /// </summary>
        public virtual async Task<JSON_AddFileTag> AddFileAsync(string _resourceid, string _tag)
        {
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
            Dictionary<string, string> _query = new Dictionary<string, string>();
            _query.Add("action", "ADDFILETOTAG");
            _query.Add("output", OUTPUT.JSON);
            _query.Add("resource_id", _resourceid);
            _query.Add("tag", _tag);

            using (HttpClient _webclient = new HttpClient())
            {
                HttpRequestMessage _httpreq = new HttpRequestMessage();
                _httpreq.RequestUri = new Uri(Tags.SDK_ADDFILETAG + ZhOutilities.QueryStr(_query));
                _httpreq.Method = HttpMethod.Post;
                using (HttpResponseMessage _httpresp = await _webclient.SendAsync(_httpreq, HttpCompletionOption.ResponseContentRead).ConfigureAwait(false))
                {
                    using (HttpContent _response = _httpresp.Content)
                    {
                        string _strreponse = await _response.ReadAsStringAsync();
                        JSON_AddFileTag _jsonadd = JsonConvert.DeserializeObject<JSON_AddFileTag>(_strreponse);
                        if (_httpresp.IsSuccessStatusCode)
                        {
                            _jsonadd.JSON = JToken.Parse(_strreponse);
                            return _jsonadd;
                        }
                        else
                        {
                            // The error message comes from the already deserialized object's
                            // response.message, not from reparsing the body.
                            throw ExceptionCls.CreateException(_jsonadd.response.message, Conversions.ToString((int)_httpresp.StatusCode));
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Does the same as AddFileAsync but sends several tags in one request.
        /// </summary>
        public virtual async Task<JSON_AddFileTag> AddFilesAsync(string _resourceid, List<string> _tagName)
        {
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
            Dictionary<string, string> _query = new Dictionary<string, string>();
            _query.Add("action", "ADDFILETOTAG");
            _query.Add("output", OUTPUT.JSON);
            _query.Add("resource_id", _resourceid);
            // Joins the names with commas, so ["work","urgent"] becomes "work,urgent". An empty
            // list gives an empty tag value, and a null list makes string.Join throw
            // ArgumentNullException before any request is made.
            _query.Add("tag", string.Join(",", _tagName));

            using (HttpClient _webclient = new HttpClient())
            {
                HttpRequestMessage _httpreq = new HttpRequestMessage();
                _httpreq.RequestUri = new Uri(Tags.SDK_ADDFILETAG + ZhOutilities.QueryStr(_query));
                _httpreq.Method = HttpMethod.Post;
                using (HttpResponseMessage _httpresp = await _webclient.SendAsync(_httpreq, HttpCompletionOption.ResponseContentRead).ConfigureAwait(false))
                {
                    using (HttpContent _response = _httpresp.Content)
                    {
                        string _strreponse = await _response.ReadAsStringAsync();
                        JSON_AddFileTag _jsonadd = JsonConvert.DeserializeObject<JSON_AddFileTag>(_strreponse);
                        if (_httpresp.IsSuccessStatusCode)
                        {
                            _jsonadd.JSON = JToken.Parse(_strreponse);
                            return _jsonadd;
                        }
                        else
                        {
                            throw ExceptionCls.CreateException(_jsonadd.response.message, Conversions.ToString((int)_httpresp.StatusCode));
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Sends the comma-joined tag list for one resource as a POST to the SDK_REMOVEFILETAG
        /// endpoint.
        /// </summary>
        public virtual async Task<JSON_RemoveFileTag> RemoveAsync(string _resourceid, List<string> _tagName)
        {
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
            Dictionary<string, string> _query = new Dictionary<string, string>();
            _query.Add("action", "ADDFILETOTAG");
            _query.Add("output", OUTPUT.JSON);
            _query.Add("resource_id", _resourceid);
            _query.Add("tag", string.Join(",", _tagName));

            using (HttpClient _webclient = new HttpClient())
            {
                HttpRequestMessage _httpreq = new HttpRequestMessage();
                _httpreq.RequestUri = new Uri(Tags.SDK_REMOVEFILETAG + ZhOutilities.QueryStr(_query));
                _httpreq.Method = HttpMethod.Post;
                using (HttpResponseMessage _httpresp = await _webclient.SendAsync(_httpreq, HttpCompletionOption.ResponseContentRead).ConfigureAwait(false))
                {
                    using (HttpContent _response = _httpresp.Content)
                    {
                        string _strreponse = await _response.ReadAsStringAsync();
                        JSON_RemoveFileTag _jsondel = JsonConvert.DeserializeObject<JSON_RemoveFileTag>(_strreponse);
                        if (_httpresp.IsSuccessStatusCode)
                        {
                            _jsondel.JSON = JToken.Parse(_strreponse);
                            return _jsondel;
                        }
                        else
                        {
                            // Unlike the other methods, passes the entire raw response body as the
                            // exception message instead of extracting a single field.
                            throw ExceptionCls.CreateException(_strreponse, Conversions.ToString((int)_httpresp.StatusCode));
                        }
                    }
                }
            }
        }
    }
}
