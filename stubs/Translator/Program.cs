// Stands in for the public web translation service that clsGTranslator calls (translate_a/single), which cannot be
// reached here: a plain HTTP service on 127.0.0.1 that answers in the JSON form the program reads,
// {"sentences":[{"trans":..., "orig":...}], "src":...}. No translation engine can be had, so the "translation" is the
// text itself, echoed unchanged. Start: mono Translator.exe [port] (port 5080 unless given); the program reaches it
// when IXNOVO_TRANSLATOR_URL is http://127.0.0.1:PORT/translate_a/single.
using System;
using System.Collections.Generic;
using System.Net;
using System.Text;
using System.Web;
using System.Web.Script.Serialization;

namespace Translator
{
    public static class Program
    {
        public static void Main(string[] args)
        {
            var port = args.Length > 0 ? int.Parse(args[0]) : 5080;
            var listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            listener.Start();
            Console.WriteLine("Translator stand-in listening on http://127.0.0.1:" + port + "/translate_a/single");
            while (true)
            {
                var context = listener.GetContext();
                try { Answer(context); }
                catch (Exception ex) { Console.Error.WriteLine(ex.Message); }
                finally { context.Response.Close(); }
            }
        }

        private static void Answer(HttpListenerContext context)
        {
            var response = context.Response;
            if (context.Request.Url.AbsolutePath.TrimEnd('/') != "/translate_a/single")
            {
                response.StatusCode = 404;
                return;
            }
            var query = HttpUtility.ParseQueryString(context.Request.Url.Query, Encoding.UTF8);
            var text = query["q"] ?? "";
            var answer = new Dictionary<string, object>
            {
                ["sentences"] = new[] { new Dictionary<string, object> { ["trans"] = text, ["orig"] = text } },
                ["src"] = query["sl"] ?? "auto"
            };
            var body = Encoding.UTF8.GetBytes(new JavaScriptSerializer().Serialize(answer));
            response.ContentType = "application/json; charset=utf-8";
            response.ContentLength64 = body.Length;
            response.OutputStream.Write(body, 0, body.Length);
        }
    }
}
