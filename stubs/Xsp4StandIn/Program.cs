// Stand-in for xsp4 (Mono's ASP.NET web server). Debian 12's xsp4 4.2 cannot start on its Mono 6.8
// (TypeLoadException for Mono.Security.Protocol.Tls types, mono/mono#18500). Same flags:
//   mono Xsp4StandIn.exe --address 127.0.0.1 --port 8082 --root <site folder> [--nonstop]
// It serves the site through ASP.NET's own hosting (ApplicationHost, HttpRuntime) over HttpListener.
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Text;
using System.Threading;
using System.Web;
using System.Web.Hosting;

namespace Xsp4StandIn
{
    public static class Program
    {
        public static void Main(string[] args)
        {
            string address = "127.0.0.1", root = ".";
            int port = 8080;
            for (int i = 0; i < args.Length - 1; i++)
            {
                if (args[i] == "--address") address = args[i + 1];
                else if (args[i] == "--port") port = int.Parse(args[i + 1]);
                else if (args[i] == "--root") root = args[i + 1];
            }
            // The site's domain finds this assembly only in the site's bin folder.
            string self = typeof(Host).Assembly.Location;
            string bin = Path.Combine(Path.GetFullPath(root), "bin");
            Directory.CreateDirectory(bin);
            File.Copy(self, Path.Combine(bin, Path.GetFileName(self)), true);
            var host = (Host)ApplicationHost.CreateApplicationHost(typeof(Host), "/", Path.GetFullPath(root));
            host.Start(address, port);
            Console.WriteLine("Listening on address: " + address + " port: " + port);
            Thread.Sleep(Timeout.Infinite);
        }
    }

    public class Reply
    {
        public int Status = 200;
        public List<string> Headers = new List<string>();
    }

    // Lives in the site's application domain: listens and runs each request through HttpRuntime.
    public class Host : MarshalByRefObject
    {
        public override object InitializeLifetimeService() { return null; }

        public void Start(string address, int port)
        {
            var listener = new HttpListener();
            listener.Prefixes.Add("http://" + address + ":" + port + "/");
            listener.Start();
            new Thread(() =>
            {
                while (true)
                {
                    HttpListenerContext context = listener.GetContext();
                    new Thread(() => Serve(context)).Start();
                }
            }) { IsBackground = true }.Start();
        }

        static void Serve(HttpListenerContext context)
        {
            try
            {
                HttpListenerRequest request = context.Request;
                var headers = new List<string>();
                foreach (string name in request.Headers.AllKeys)
                {
                    headers.Add(name);
                    headers.Add(request.Headers[name]);
                }
                var body = new MemoryStream();
                request.InputStream.CopyTo(body);
                var worker = new WorkerRequest(request.HttpMethod, request.Url.AbsolutePath, request.Url.Query.TrimStart('?'),
                    headers.ToArray(), body.ToArray(), request.RemoteEndPoint.Address.ToString(), request.LocalEndPoint.Port);
                HttpRuntime.ProcessRequest(worker);
                worker.Done.WaitOne();
                HttpListenerResponse response = context.Response;
                response.StatusCode = worker.Reply.Status;
                for (int i = 0; i < worker.Reply.Headers.Count; i += 2)
                {
                    if (string.Equals(worker.Reply.Headers[i], "Content-Length", StringComparison.OrdinalIgnoreCase)) continue;
                    response.Headers.Add(worker.Reply.Headers[i], worker.Reply.Headers[i + 1]);
                }
                byte[] output = worker.Output.ToArray();
                response.ContentLength64 = output.Length;
                response.OutputStream.Write(output, 0, output.Length);
                response.Close();
            }
            catch (Exception e)
            {
                Console.Error.WriteLine(e);
                try { context.Response.Abort(); } catch { }
            }
        }
    }

    class WorkerRequest : SimpleWorkerRequest
    {
        readonly string verb, path, query, remote;
        readonly string[] headers;
        readonly byte[] body;
        readonly int port;
        public readonly Reply Reply = new Reply();
        public readonly MemoryStream Output = new MemoryStream();
        public readonly ManualResetEvent Done = new ManualResetEvent(false);

        public WorkerRequest(string verb, string path, string query, string[] headers, byte[] body, string remote, int port)
            : base(path.TrimStart('/'), query, TextWriter.Null)
        {
            this.verb = verb; this.path = path; this.query = query; this.headers = headers;
            this.body = body; this.remote = remote; this.port = port;
        }

        string Header(string name)
        {
            for (int i = 0; i < headers.Length; i += 2)
                if (string.Equals(headers[i], name, StringComparison.OrdinalIgnoreCase)) return headers[i + 1];
            return null;
        }

        public override string GetHttpVerbName() { return verb; }
        public override string GetUriPath() { return path; }
        public override string GetRawUrl() { return query.Length == 0 ? path : path + "?" + query; }
        public override string GetQueryString() { return query; }
        // The path up to the first segment with an extension names the file; the rest is path info (e.g. /x.svc/titles).
        public override string GetFilePath() { return path.Substring(0, path.Length - GetPathInfo().Length); }
        public override string GetPathInfo()
        {
            int dot = path.IndexOf('.'), slash = dot < 0 ? -1 : path.IndexOf('/', dot);
            return slash < 0 ? "" : path.Substring(slash);
        }
        public override string GetFilePathTranslated() { return Path.Combine(HttpRuntime.AppDomainAppPath, GetFilePath().TrimStart('/')); }
        public override string GetRemoteAddress() { return remote; }
        public override int GetLocalPort() { return port; }
        public override string GetKnownRequestHeader(int index) { return Header(GetKnownRequestHeaderName(index)); }
        public override string GetUnknownRequestHeader(string name) { return Header(name); }

        public override string[][] GetUnknownRequestHeaders()
        {
            var list = new List<string[]>();
            for (int i = 0; i < headers.Length; i += 2)
                if (GetKnownRequestHeaderIndex(headers[i]) < 0) list.Add(new[] { headers[i], headers[i + 1] });
            return list.ToArray();
        }

        public override byte[] GetPreloadedEntityBody() { return body; }
        public override bool IsEntireEntityBodyIsPreloaded() { return true; }
        public override void SendStatus(int statusCode, string statusDescription) { Reply.Status = statusCode; }
        public override void SendKnownResponseHeader(int index, string value) { SendUnknownResponseHeader(GetKnownResponseHeaderName(index), value); }
        public override void SendUnknownResponseHeader(string name, string value) { Reply.Headers.Add(name); Reply.Headers.Add(value); }
        public override void SendResponseFromMemory(byte[] data, int length) { Output.Write(data, 0, length); }

        public override void SendResponseFromFile(string filename, long offset, long length)
        {
            using (var file = File.OpenRead(filename))
            {
                file.Position = offset;
                var buffer = new byte[length];
                int read = file.Read(buffer, 0, buffer.Length);
                Output.Write(buffer, 0, read);
            }
        }

        public override void EndOfRequest() { Done.Set(); }
        public override void CloseConnection() { Done.Set(); }
    }
}
