/*
 * Sends sharing requests to a remote docs API: it shares folders or files with email addresses,
 * removes users from a share, publishes an item or stops publishing it, and reads an item's share
 * details. Every method takes the same path. It sets the process-wide security protocol to TLS
 * 1.2, then builds a dictionary of query parameters that includes the token read from
 * GlobalVar.authtoken. It appends that dictionary through ZhOutilities.QueryStr to an endpoint URL
 * taken from API, and sends the request with a new HttpClient. It then deserializes the body into
 * a typed result, attaches the parsed raw JSON on success, and throws an exception built from the
 * body's message and the numeric status code otherwise.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;

using System.Net.Http;
using System.Net;

using Newtonsoft.Json;

using PrireLor.ZohoDocsSDK.JSON;
using PrireLor.ZohoDocsSDK.Enumerations;

namespace PrireLor.ZohoDocsSDK
{
  /// <summary>
  /// Implements ISharing with no fields, so calls do not depend on each other; the token in
  /// GlobalVar and the process-wide protocol setting are the only outside state they touch.
  /// </summary>
  public class Sharing : ISharing
  { //---------------------------------------------------------------------shareFolders
    /// <summary>
    /// Both lists are comma-joined into single parameters, e.g. folder_ids ["a1","b2"] becomes
    /// "a1,b2". An empty list sends an empty string, and a null list makes string.Join throw
    /// ArgumentNullException before any request is sent.
    /// </summary>
    public async Task<JSON_ShareFolders> shareFolders(List<string> folder_ids, List<string> emails, ENUM_ZOHODOCS_PERMISSION permission, bool notify, string message = null)
    { ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
      // Dictionary.Add throws on a repeated key, so each parameter name must be added exactly once
      // per request.
      Dictionary<string, string> QUERYSTRING = new Dictionary<string, string>();
      QUERYSTRING.Add("scope", "docsapi");
      // The token is read at call time, so it must be set in GlobalVar before any method here is
      // awaited.
      QUERYSTRING.Add("authtoken", GlobalVar.authtoken); //要操作的 Token
      QUERYSTRING.Add("folder_ids", string.Join(",", folder_ids)); //目標ids清單 （word檔 也屬於 folder）
      QUERYSTRING.Add("emails", string.Join(",", emails)); //共享檔案的對象
      // Enum ToString sends the member's name text, so renaming an ENUM_ZOHODOCS_PERMISSION member
      // changes the value on the wire.
      QUERYSTRING.Add("permission", permission.ToString()); //共享檔案的權限
      // bool.ToString yields "True" or "False" with a capital first letter, not lowercase
      // "true"/"false".
      QUERYSTRING.Add("notify", notify.ToString()); //notify: 是否傳送姓示郵件
      // The message key is left out only when message is null; an empty string is still sent as a
      // parameter.
      if (message != null) QUERYSTRING.Add("message", message);
      // Each call creates its own HttpClient and disposes it when the using block ends, so no
      // connection settings carry over between calls.
      using (var HC = new HttpClient())
      { var REQUEST = new HttpRequestMessage();
        // The Uri constructor throws UriFormatException if the joined endpoint and query text is
        // not a valid absolute URI.
        REQUEST.RequestUri = new Uri(API.SHARE_FOLDERS.URL + ZhOutilities.QueryStr(QUERYSTRING));
        // POST carries no content; every parameter travels in the URL.
        REQUEST.Method = HttpMethod.Post;
        // ResponseContentRead buffers the whole body before the await completes, so the later
        // ReadAsStringAsync reads from memory. ConfigureAwait(false) lets the rest run without the
        // caller's synchronization context.
        using (HttpResponseMessage RESPONSE = await HC.SendAsync(REQUEST, HttpCompletionOption.ResponseContentRead).ConfigureAwait(false))

        { using (HttpContent CONTENT = RESPONSE.Content)
          { var RETURN_STR = await CONTENT.ReadAsStringAsync();
          // 字串要升級到 JSON階級
            JSON_ShareFolders RETURN_Data = JsonConvert.DeserializeObject<JSON_ShareFolders>(RETURN_STR);
            // The body is deserialized before the status is checked, so on failure its
            // ResultMessage is available for the exception. For example, a 401 reply throws with
            // its message and the code text "401".
            if (RESPONSE.IsSuccessStatusCode) //返回結果正常
            { RETURN_Data.JSON = Newtonsoft.Json.Linq.JToken.Parse(RETURN_STR); //在 結構內放直接傳遞 JSON
              return RETURN_Data;
            }
            else //返回結果異常
            { throw ExceptionCls.CreateException(RETURN_Data.ResultMessage, ((int)RESPONSE.StatusCode).ToString());
            }
          }
        }
      }
    }
    //---------------------------------------------------------------------unShareFolder
    public async Task<JSON_UnShareFolder> unShareFolder(string folder_id, List<string> userids )
    { ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
      // Same flow as shareFolders, but it targets a single folder and removes users by id rather
      // than adding them by email.
      Dictionary<string, string> QUERYSTRING = new Dictionary<string, string>();
      QUERYSTRING.Add("scope", "docsapi");
      QUERYSTRING.Add("authtoken", GlobalVar.authtoken); //要操作的 Token
      QUERYSTRING.Add("folder_id", folder_id); //目標ids清單 （word檔 也屬於 folder）
      // User ids are comma-joined like the id lists above; a null list throws before sending.
      QUERYSTRING.Add("userids", string.Join(",", userids)); //共享檔案的對象
      using (var HC = new HttpClient())
      { var REQUEST = new HttpRequestMessage();
        // Uses the UNSHARE_FOLDER endpoint; the remaining request and response handling matches
        // shareFolders.
        REQUEST.RequestUri = new Uri(API.UNSHARE_FOLDER.URL + ZhOutilities.QueryStr(QUERYSTRING));
        REQUEST.Method = HttpMethod.Post;
        using (HttpResponseMessage RESPONSE = await HC.SendAsync(REQUEST, HttpCompletionOption.ResponseContentRead).ConfigureAwait(false))

        { using (HttpContent CONTENT = RESPONSE.Content)
          { var RETURN_STR = await CONTENT.ReadAsStringAsync();
          // 字串要升級到 JSON階級
            JSON_UnShareFolder RETURN_Data = JsonConvert.DeserializeObject<JSON_UnShareFolder>(RETURN_STR);
            if (RESPONSE.IsSuccessStatusCode) //返回結果正常
            { RETURN_Data.JSON = Newtonsoft.Json.Linq.JToken.Parse(RETURN_STR); //在 結構內放直接傳遞 JSON
              return RETURN_Data;
            }
            else //返回結果異常
            { throw ExceptionCls.CreateException(RETURN_Data.ResultMessage, ((int)RESPONSE.StatusCode).ToString());
            }
          }
        }
      }
    }
    //---------------------------------------------------------------------publicFolder
    public async Task<JSON_PublicFileFolder> publicFolder(string folder_id, ENUM_ZOHODOCS_PUBLICSHARETYPE sharetype, string start_date = null, string end_date = null)
    { ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
      // This overload publishes the folder; the one-argument overload below uses the same endpoint
      // to stop publishing, and the parameter count alone selects which action happens.
      Dictionary<string, string> QUERYSTRING = new Dictionary<string, string>();
      QUERYSTRING.Add("scope", "docsapi");
      QUERYSTRING.Add("authtoken", GlobalVar.authtoken); //要操作的 Token
      QUERYSTRING.Add("folder_id", folder_id); //目標ids清單 （word檔 也屬於 folder）
      // The action is fixed to "publish" here; the publish mode chosen by the caller goes under a
      // different key on the next line.
      QUERYSTRING.Add("sharetype", "publish");
      // The ENUM_ZOHODOCS_PUBLICSHARETYPE member name is sent as the permission value.
      QUERYSTRING.Add("permission", sharetype.ToString());
      // Each date is added only when it is non-null and is passed as the caller's string with no
      // formatting or checks, so the caller decides the date text.
      if (start_date != null) QUERYSTRING.Add("start_date", start_date);
      if (end_date != null) QUERYSTRING.Add("end_date", end_date);
      using (var HC = new HttpClient())
      { var REQUEST = new HttpRequestMessage();
        REQUEST.RequestUri = new Uri(API.PUBLIC_FILE.URL + ZhOutilities.QueryStr(QUERYSTRING));
        REQUEST.Method = HttpMethod.Post;
        using (HttpResponseMessage RESPONSE = await HC.SendAsync(REQUEST, HttpCompletionOption.ResponseContentRead).ConfigureAwait(false))

        { using (HttpContent CONTENT = RESPONSE.Content)
          { var RETURN_STR = await CONTENT.ReadAsStringAsync();
          // 字串要升級到 JSON階級
            JSON_PublicFileFolder RETURN_Data = JsonConvert.DeserializeObject<JSON_PublicFileFolder>(RETURN_STR);
            if (RESPONSE.IsSuccessStatusCode) //返回結果正常
            { RETURN_Data.JSON = Newtonsoft.Json.Linq.JToken.Parse(RETURN_STR); //在 結構內放直接傳遞 JSON
              return RETURN_Data;
            }
            else //返回結果異常
            { throw ExceptionCls.CreateException(RETURN_Data.ResultMessage, ((int)RESPONSE.StatusCode).ToString());
            }
          }
        }
      }
    }
    //---------------------------------------------------------------------publicFolder
    public async Task<JSON_PublicFileFolder> publicFolder(string folder_id)
    { ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
      // The stop-sharing overload sends only the folder id and the fixed action, with no
      // permission or dates. It returns the same result type as the publish overload.
      Dictionary<string, string> QUERYSTRING = new Dictionary<string, string>();
      QUERYSTRING.Add("scope", "docsapi");
      QUERYSTRING.Add("authtoken", GlobalVar.authtoken); //要操作的 Token
      QUERYSTRING.Add("folder_id", folder_id); //目標ids清單 （word檔 也屬於 folder）
      // "stopsharing" replaces "publish" as the action; this is the only parameter that differs in
      // kind from the publish request.
      QUERYSTRING.Add("sharetype", "stopsharing");
      using (var HC = new HttpClient())
      { var REQUEST = new HttpRequestMessage();
        REQUEST.RequestUri = new Uri(API.PUBLIC_FILE.URL + ZhOutilities.QueryStr(QUERYSTRING));
        REQUEST.Method = HttpMethod.Post;
        using (HttpResponseMessage RESPONSE = await HC.SendAsync(REQUEST, HttpCompletionOption.ResponseContentRead).ConfigureAwait(false))

        { using (HttpContent CONTENT = RESPONSE.Content)
          { var RETURN_STR = await CONTENT.ReadAsStringAsync();
          // 字串要升級到 JSON階級
            JSON_PublicFileFolder RETURN_Data = JsonConvert.DeserializeObject<JSON_PublicFileFolder>(RETURN_STR);
            if (RESPONSE.IsSuccessStatusCode) //返回結果正常
            { RETURN_Data.JSON = Newtonsoft.Json.Linq.JToken.Parse(RETURN_STR); //在 結構內放直接傳遞 JSON
              return RETURN_Data;
            }
            else //返回結果異常
            { throw ExceptionCls.CreateException(RETURN_Data.ResultMessage, ((int)RESPONSE.StatusCode).ToString());
            }
          }
        }
      }
    }
    //---------------------------------------------------------------------sharedDetails
    public async Task<JSON_SharedDetails> sharedDetails(string folder_id)
    { ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
      // Reads share details for one folder and uses GET, unlike the other methods, which use POST.
      Dictionary<string, string> QUERYSTRING = new Dictionary<string, string>();
      QUERYSTRING.Add("scope", "docsapi");
      QUERYSTRING.Add("authtoken", GlobalVar.authtoken); //要操作的 Token
      QUERYSTRING.Add("folder_id", folder_id); //目標ids清單 （word檔 也屬於 folder）
      using (var HC = new HttpClient())
      { var REQUEST = new HttpRequestMessage();
        REQUEST.RequestUri = new Uri(API.SHARED_DETAILS.URL + ZhOutilities.QueryStr(QUERYSTRING));
        // GET with all parameters in the query string.
        REQUEST.Method = HttpMethod.Get;
        using (HttpResponseMessage RESPONSE = await HC.SendAsync(REQUEST, HttpCompletionOption.ResponseContentRead).ConfigureAwait(false))

        { using (HttpContent CONTENT = RESPONSE.Content)
          { var RETURN_STR = await CONTENT.ReadAsStringAsync();
          // 字串要升級到 JSON階級
            JSON_SharedDetails RETURN_Data = JsonConvert.DeserializeObject<JSON_SharedDetails>(RETURN_STR);
            // On failure the message is read from the nested response.message of
            // JSON_SharedDetails instead of a ResultMessage property.
            if (RESPONSE.IsSuccessStatusCode) //返回結果正常
            { RETURN_Data.JSON = Newtonsoft.Json.Linq.JToken.Parse(RETURN_STR); //在 結構內放直接傳遞 JSON
              return RETURN_Data;
            }
            else //返回結果異常
            { throw ExceptionCls.CreateException(RETURN_Data.response.message, ((int)RESPONSE.StatusCode).ToString());
            }
          }
        }
      }
    }
    //---------------------------------------------------------------------shareFiles
    public async Task<JSON_ShareFiles> shareFiles(List<string> file_ids, List<string> emails, ENUM_ZOHODOCS_PERMISSION permission, bool notify, string message = null)
    { ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
      // Mirrors shareFolders for files, with the same comma-joining of ids and emails and the same
      // null and empty-list behaviour.
      Dictionary<string, string> QUERYSTRING = new Dictionary<string, string>();
      QUERYSTRING.Add("scope", "docsapi");
      QUERYSTRING.Add("authtoken", GlobalVar.authtoken); //要操作的 Token
      // File ids go under the file_ids key, e.g. ["f1","f2"] becomes "f1,f2".
      QUERYSTRING.Add("file_ids", string.Join(",", file_ids)); //目標ids清單 （word檔 也屬於 folder）
      QUERYSTRING.Add("emails", string.Join(",", emails)); //共享檔案的對象
      QUERYSTRING.Add("permission", permission.ToString()); //共享檔案的權限
      // As in shareFolders, the flag is sent as "True" or "False".
      QUERYSTRING.Add("notify", notify.ToString()); //notify: 是否傳送姓示郵件
      if (message != null) QUERYSTRING.Add("message", message);
      using (var HC = new HttpClient())
      { var REQUEST = new HttpRequestMessage();
        // The request goes to API.SHARE_FOLDERS.URL, the same endpoint shareFolders uses, with
        // file_ids in place of folder_ids.
        REQUEST.RequestUri = new Uri(API.SHARE_FOLDERS.URL + ZhOutilities.QueryStr(QUERYSTRING));
        REQUEST.Method = HttpMethod.Post;
        using (HttpResponseMessage RESPONSE = await HC.SendAsync(REQUEST, HttpCompletionOption.ResponseContentRead).ConfigureAwait(false))

        { using (HttpContent CONTENT = RESPONSE.Content)
          { var RETURN_STR = await CONTENT.ReadAsStringAsync();
          // 字串要升級到 JSON階級
            JSON_ShareFiles RETURN_Data = JsonConvert.DeserializeObject<JSON_ShareFiles>(RETURN_STR);
            // A non-success status throws with the body's ResultMessage and the numeric status
            // code as text.
            if (RESPONSE.IsSuccessStatusCode) //返回結果正常
            { RETURN_Data.JSON = Newtonsoft.Json.Linq.JToken.Parse(RETURN_STR); //在 結構內放直接傳遞 JSON
              return RETURN_Data;
            }
            else //返回結果異常
            { throw ExceptionCls.CreateException(RETURN_Data.ResultMessage, ((int)RESPONSE.StatusCode).ToString());
            }
          }
        }
      }
    }
    //---------------------------------------------------------------------unShareFile
    public async Task<JSON_UnShareFile> unShareFile(string file_id, List<string> userids)
    { ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
      // Removes users from one file's share; it is the file counterpart of unShareFolder and has
      // the same comma-joined userids.
      Dictionary<string, string> QUERYSTRING = new Dictionary<string, string>();
      QUERYSTRING.Add("scope", "docsapi");
      QUERYSTRING.Add("authtoken", GlobalVar.authtoken); //要操作的 Token
      // The single file id goes under file_id rather than folder_id.
      QUERYSTRING.Add("file_id", file_id); //目標ids清單 （word檔 也屬於 folder）
      QUERYSTRING.Add("userids", string.Join(",", userids)); //共享檔案的對象
      using (var HC = new HttpClient())
      { var REQUEST = new HttpRequestMessage();
        // The request goes to API.UNSHARE_FOLDER.URL, the endpoint unShareFolder uses, with
        // file_id in place of folder_id.
        REQUEST.RequestUri = new Uri(API.UNSHARE_FOLDER.URL + ZhOutilities.QueryStr(QUERYSTRING));
        REQUEST.Method = HttpMethod.Post;
        using (HttpResponseMessage RESPONSE = await HC.SendAsync(REQUEST, HttpCompletionOption.ResponseContentRead).ConfigureAwait(false))

        { using (HttpContent CONTENT = RESPONSE.Content)
          { var RETURN_STR = await CONTENT.ReadAsStringAsync();
          // 字串要升級到 JSON階級
            JSON_UnShareFile RETURN_Data = JsonConvert.DeserializeObject<JSON_UnShareFile>(RETURN_STR);
            if (RESPONSE.IsSuccessStatusCode) //返回結果正常
            { RETURN_Data.JSON = Newtonsoft.Json.Linq.JToken.Parse(RETURN_STR); //在 結構內放直接傳遞 JSON
              return RETURN_Data;
            }
            else //返回結果異常
            { throw ExceptionCls.CreateException(RETURN_Data.ResultMessage, ((int)RESPONSE.StatusCode).ToString());
            }
          }
        }
      }
    }
    //---------------------------------------------------------------------publicFile
    public async Task<JSON_PublicFileFolder> publicFile(string file_id, ENUM_ZOHODOCS_PUBLICSHARETYPE sharetype, string start_date, string end_date)
    { ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
      // Publishes a file. Unlike publicFolder, the dates are required parameters here, not
      // optional ones.
      Dictionary<string, string> QUERYSTRING = new Dictionary<string, string>();
      QUERYSTRING.Add("scope", "docsapi");
      QUERYSTRING.Add("authtoken", GlobalVar.authtoken); //要操作的 Token
      QUERYSTRING.Add("file_id", file_id); //目標ids清單 （word檔 也屬於 folder）
      // The action is fixed to "publish"; the caller's share type goes under the permission key on
      // the next line.
      QUERYSTRING.Add("sharetype", "publish");
      QUERYSTRING.Add("permission", sharetype.ToString());
      // Both dates are added without a null check, so a null argument reaches
      // ZhOutilities.QueryStr as a null dictionary value.
      QUERYSTRING.Add("start_date", start_date);
      QUERYSTRING.Add("end_date", end_date);
      using (var HC = new HttpClient())
      { var REQUEST = new HttpRequestMessage();
        // Uses the same API.PUBLIC_FILE endpoint as both publicFolder overloads.
        REQUEST.RequestUri = new Uri(API.PUBLIC_FILE.URL + ZhOutilities.QueryStr(QUERYSTRING));
        REQUEST.Method = HttpMethod.Post;
        using (HttpResponseMessage RESPONSE = await HC.SendAsync(REQUEST, HttpCompletionOption.ResponseContentRead).ConfigureAwait(false))

        { using (HttpContent CONTENT = RESPONSE.Content)
          { var RETURN_STR = await CONTENT.ReadAsStringAsync();
          // 字串要升級到 JSON階級
            JSON_PublicFileFolder RETURN_Data = JsonConvert.DeserializeObject<JSON_PublicFileFolder>(RETURN_STR);
            if (RESPONSE.IsSuccessStatusCode) //返回結果正常
            { RETURN_Data.JSON = Newtonsoft.Json.Linq.JToken.Parse(RETURN_STR); //在 結構內放直接傳遞 JSON
              return RETURN_Data;
            }
            else //返回結果異常
            { throw ExceptionCls.CreateException(RETURN_Data.ResultMessage, ((int)RESPONSE.StatusCode).ToString());
            }
          }
        }
      }
    }
    //---------------------------------------------------------------------publicFile
    public async Task<JSON_PublicFileFolder> publicFile(string file_id)
    { ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
      // The one-argument overload stops publishing a file by sending only its id and the fixed
      // "stopsharing" action.
      Dictionary<string, string> QUERYSTRING = new Dictionary<string, string>();
      QUERYSTRING.Add("scope", "docsapi");
      QUERYSTRING.Add("authtoken", GlobalVar.authtoken); //要操作的 Token
      QUERYSTRING.Add("file_id", file_id); //目標ids清單 （word檔 也屬於 folder）
      // No permission or date keys go with "stopsharing".
      QUERYSTRING.Add("sharetype", "stopsharing");
      using (var HC = new HttpClient())
      { var REQUEST = new HttpRequestMessage();
        REQUEST.RequestUri = new Uri(API.PUBLIC_FILE.URL + ZhOutilities.QueryStr(QUERYSTRING));
        REQUEST.Method = HttpMethod.Post;
        using (HttpResponseMessage RESPONSE = await HC.SendAsync(REQUEST, HttpCompletionOption.ResponseContentRead).ConfigureAwait(false))

        { using (HttpContent CONTENT = RESPONSE.Content)
          { var RETURN_STR = await CONTENT.ReadAsStringAsync();
          // 字串要升級到 JSON階級
            JSON_PublicFileFolder RETURN_Data = JsonConvert.DeserializeObject<JSON_PublicFileFolder>(RETURN_STR);
            // Same success and failure handling as the other methods: the raw JSON is attached on
            // success, otherwise an exception is thrown from ResultMessage and the status code.
            if (RESPONSE.IsSuccessStatusCode) //返回結果正常
            { RETURN_Data.JSON = Newtonsoft.Json.Linq.JToken.Parse(RETURN_STR); //在 結構內放直接傳遞 JSON
              return RETURN_Data;
            }
            else //返回結果異常
            { throw ExceptionCls.CreateException(RETURN_Data.ResultMessage, ((int)RESPONSE.StatusCode).ToString());
            }
          }
        }
      }
    }
    //---------------------------------------------------------------------sharedFileDetails
    public async Task<JSON_SharedDetails> sharedFileDetails(string file_id)
    { ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
      // File counterpart of sharedDetails; it returns the same JSON_SharedDetails type and also
      // uses GET.
      Dictionary<string, string> QUERYSTRING = new Dictionary<string, string>();
      QUERYSTRING.Add("scope", "docsapi");
      QUERYSTRING.Add("authtoken", GlobalVar.authtoken); //要操作的 Token
      // The file id goes under file_id on the same SHARED_DETAILS endpoint that sharedDetails
      // calls with folder_id.
      QUERYSTRING.Add("file_id", file_id); //目標ids清單 （word檔 也屬於 folder）
      using (var HC = new HttpClient())
      { var REQUEST = new HttpRequestMessage();
        REQUEST.RequestUri = new Uri(API.SHARED_DETAILS.URL + ZhOutilities.QueryStr(QUERYSTRING));
        REQUEST.Method = HttpMethod.Get;
        using (HttpResponseMessage RESPONSE = await HC.SendAsync(REQUEST, HttpCompletionOption.ResponseContentRead).ConfigureAwait(false))

        { using (HttpContent CONTENT = RESPONSE.Content)
          { var RETURN_STR = await CONTENT.ReadAsStringAsync();
          // 字串要升級到 JSON階級
            JSON_SharedDetails RETURN_Data = JsonConvert.DeserializeObject<JSON_SharedDetails>(RETURN_STR);
            // On failure the exception text comes from response.message, matching sharedDetails
            // rather than the ResultMessage used by the other methods.
            if (RESPONSE.IsSuccessStatusCode) //返回結果正常
            { RETURN_Data.JSON = Newtonsoft.Json.Linq.JToken.Parse(RETURN_STR); //在 結構內放直接傳遞 JSON
              return RETURN_Data;
            }
            else //返回結果異常
            { throw ExceptionCls.CreateException(RETURN_Data.response.message, ((int)RESPONSE.StatusCode).ToString());
            }
          }
        }
      }
    }
  }
}
