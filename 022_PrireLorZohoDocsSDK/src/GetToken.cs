/*
 * Sends an HTTP POST whose URL is a fixed base plus a query string built from fixed pairs and the
 * client ID and secret. It then splits the response text and uses the third piece to choose
 * between returning the second piece, throwing, or returning null.
 */
using System;
using System.Collections.Generic;
using System.Net.Http;
using System.Threading.Tasks;

namespace PrireLor.ZohoDocsSDK
{
	public static class GetToken
	{
		public static async Task<string> GetRefreshToken(string ClientID, string ClientSecret, string Code, string URI, string Tag = null)
		{
			var parameters = new Dictionary<string, string>();
			parameters.Add(A.ME.G(212), A.ME.G(223));
			parameters.Add(A.ME.G(5188), ClientID);
			parameters.Add(A.ME.G(5205), ClientSecret);
			parameters.Add(A.ME.G(252), A.ME.G(277));

			using (var client = new HttpClient())
			{
				var request = new HttpRequestMessage();
				// The parameters go into the URL itself, so the request is sent without a body.
				request.RequestUri = new Uri(string.Concat(A.ME.G(5222), ZhOutilities.QueryStr(parameters)));
				request.Method = HttpMethod.Post;

				using (HttpResponseMessage response = await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(false))
				using (HttpContent content = response.Content)
				{
					string body = await content.ReadAsStringAsync();
					string[] separators = new string[2];
					separators[0] = A.ME.G(1866);
					separators[1] = A.ME.G(1866);
					// StringSplitOptions.None keeps empty pieces, so the indexes stay fixed; a
					// body with fewer than three pieces makes lines[2] throw
					// IndexOutOfRangeException.
					string[] lines = body.ToString().Split(separators, StringSplitOptions.None);

					if (lines[2].ToString().Trim() == A.ME.G(5319))
					{
						return lines[1].Replace(A.ME.G(5328), "");
					}

					if (lines[2].ToString().Trim() == A.ME.G(5341))
					{
						// The numeric HTTP status code is passed along with the cleaned message.
						throw ExceptionCls.CreateException(lines[1].Replace(A.ME.G(5328), ""), ((int)response.StatusCode).ToString());
					}
				}
			}

			// Reached when the third piece matches neither value.
			return null;
		}
	}
}
