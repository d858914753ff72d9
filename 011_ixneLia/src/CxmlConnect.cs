// Stands in for the component's CxmlConnect class: plain HTTP GET/POST through HttpWebRequest.
namespace ixneLia
{
    using System;
    using System.IO;
    using System.Net;
    using System.Text;

    /// <summary>
    /// Callers fill the public fields, call Connect, and then read XMLString, which holds the
    /// decoded response body after success or the exception message after failure.
    /// </summary>
    public class CxmlConnect
    {
        /// <summary>
        /// This code page escapes non-ASCII URL characters and encodes the POST body. It also
        /// decodes the response when IsByteOut is set and the server sends no charset.
        /// </summary>
        static readonly Encoding Ansi = Encoding.GetEncoding(949);
        /// <summary>
        /// conHeader holds one header per line, written as name, tab, value.
        /// </summary>
        public string conHost = "", conPath = "", conMethod = "GET", conGetData = "", conPostData = "", conContentType = "", conHeader = "";
        public bool conIsAsync, IsByteOut;
        public string XMLString { get; set; } = "";

        // Non-ASCII text travels in the Korean ANSI code page, as the callers' URLEncode writes it.
        static string Escape(string s)
        {
            var b = new StringBuilder();
            // Characters below 128, including '%', '?' and '&', are copied unchanged, so text that
            // is already escaped passes through as it is; any other character becomes one %XX
            // triple per byte it encodes to.
            foreach (char c in s)
                if (c < 128) b.Append(c);
                else foreach (byte x in Ansi.GetBytes(c.ToString())) b.Append('%').Append(x.ToString("X2"));
            return b.ToString();
        }

        public bool Connect()
        {
            try
            {
                string url = conHost + conPath;
                // For example, "/a?x=1" plus "y=2" gives "/a?x=1&y=2", and "/a" plus "y=2" gives
                // "/a?y=2".
                if (!string.IsNullOrEmpty(conGetData)) url += (url.Contains("?") ? "&" : "?") + conGetData;
                var req = (HttpWebRequest)WebRequest.Create(Escape(url));
                // Uppercasing lets "post" still match the POST check below.
                req.Method = string.IsNullOrEmpty(conMethod) ? "GET" : conMethod.ToUpperInvariant();
                foreach (string line in (conHeader ?? "").Split(new[] { "\r\n", "\n" }, StringSplitOptions.RemoveEmptyEntries))
                {
                    string[] h = line.Split('\t');
                    if (h.Length < 2) continue;
                    // Content-Type must go through the property, because the request's header
                    // collection rejects it through the indexer.
                    if (h[0].Equals("content-type", StringComparison.OrdinalIgnoreCase)) req.ContentType = h[1];
                    else req.Headers[h[0]] = h[1];
                }
                // Because this is applied after the header lines, conContentType overrides any
                // content type given there.
                if (!string.IsNullOrEmpty(conContentType)) req.ContentType = conContentType;
                if (req.Method == "POST")
                {
                    // Only POST sends a body; for any other method conPostData is ignored.
                    byte[] body = Ansi.GetBytes(conPostData ?? "");
                    req.ContentLength = body.Length;
                    using (Stream s = req.GetRequestStream()) s.Write(body, 0, body.Length);
                }
                using (var res = (HttpWebResponse)req.GetResponse())
                using (var ms = new MemoryStream())
                {
                    res.GetResponseStream().CopyTo(ms);
                    string ct = res.ContentType ?? "";
                    int i = ct.IndexOf("charset=", StringComparison.OrdinalIgnoreCase);
                    // A charset in the response wins, so "text/xml; charset=\"utf-8\"" gives utf-8
                    // after the quotes are trimmed. Without one, IsByteOut chooses the code page,
                    // and UTF-8 is used otherwise.
                    Encoding enc = i >= 0 ? Encoding.GetEncoding(ct.Substring(i + 8).Trim(' ', '"', ';')) : IsByteOut ? Ansi : Encoding.UTF8;
                    XMLString = enc.GetString(ms.ToArray());
                }
                return true;
            }
            catch (Exception ex)
            {
                // GetResponse also throws for HTTP error statuses, so callers must check the
                // return value to tell a body from an error message.
                XMLString = ex.Message;
                return false;
            }
        }
    }
}
