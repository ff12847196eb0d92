/*
 * Stand-in for IIS, the web server that hosted the ASP.NET parts (001, 008, 013). It is not IIS:
 * it serves one application folder on 127.0.0.1 through Mono's own System.Web, passing each
 * request's verb, headers and body in and the status, headers and body out.
 * Usage: mono WebHost.exe <application folder> <port>
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Threading;
using System.Web;
using System.Web.Hosting;

namespace WebHost
{
    public static class Program
    {
        public static void Main(string[] args)
        {
            string appDir = Path.GetFullPath(args[0]);
            // The application's domain loads its assemblies from its bin folder, this one included.
            File.Copy(typeof(Runner).Assembly.Location, Path.Combine(appDir, "bin", "WebHost.exe"), true);
            Runner runner = (Runner)ApplicationHost.CreateApplicationHost(typeof(Runner), "/", appDir);
            HttpListener listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + args[1] + "/");
            listener.Start();
            Console.WriteLine("Serving {0} on http://127.0.0.1:{1}/", appDir, args[1]);
            while (true)
            {
                // Requests are served one at a time on this thread, whereas a web server handles
                // several at once.
                HttpListenerContext context = listener.GetContext();
                HttpListenerRequest request = context.Request;
                List<string[]> headers = new List<string[]>();
                foreach (string name in request.Headers.AllKeys)
                    headers.Add(new string[] { name, request.Headers[name] });
                MemoryStream body = new MemoryStream();
                request.InputStream.CopyTo(body);
                Reply reply = runner.Process(request.HttpMethod, request.RawUrl, headers.ToArray(), body.ToArray());
                HttpListenerResponse response = context.Response;
                response.StatusCode = reply.Status;
                response.StatusDescription = reply.StatusText;
                foreach (string[] header in reply.Headers)
                {
                    if (header[0] == "Content-Length") continue;
                    if (header[0] == "Content-Type") response.ContentType = header[1];
                    else response.AddHeader(header[0], header[1]);
                }
                response.ContentLength64 = reply.Body.Length;
                response.OutputStream.Write(reply.Body, 0, reply.Body.Length);
                response.Close();
            }
        }
    }

    /// <summary>
    /// The host in a process of its own, for a client on this machine such as a test: it listens
    /// once this is constructed, and stops when this is disposed.
    /// </summary>
    public sealed class HostProcess : IDisposable
    {
        readonly Process process;

        public HostProcess(string appDir, int port)
        {
            string host = new Uri(typeof(HostProcess).Assembly.CodeBase).LocalPath;
            ProcessStartInfo start = new ProcessStartInfo("mono", string.Format("\"{0}\" \"{1}\" {2}", host, appDir, port));
            start.UseShellExecute = false;
            start.RedirectStandardOutput = true;
            process = Process.Start(start);
            process.StandardOutput.ReadLine();
        }

        public void Dispose()
        {
            process.Kill();
            process.WaitForExit();
        }
    }

    /// <summary>What the application answered to one request.</summary>
    [Serializable]
    public class Reply
    {
        public int Status = 200;
        public string StatusText = "OK";
        public List<string[]> Headers = new List<string[]>();
        public byte[] Body;
    }

    /// <summary>Lives in the application's domain and runs each request there.</summary>
    public class Runner : MarshalByRefObject
    {
        public override object InitializeLifetimeService()
        {
            return null;
        }

        public Reply Process(string verb, string rawUrl, string[][] headers, byte[] body)
        {
            Request request = new Request(verb, rawUrl, headers, body);
            HttpRuntime.ProcessRequest(request);
            request.Done.WaitOne();
            request.Reply.Body = request.Output.ToArray();
            return request.Reply;
        }
    }

    /// <summary>One request as System.Web reads it, and the answer it writes.</summary>
    class Request : SimpleWorkerRequest
    {
        readonly string verb, rawUrl;
        readonly string[][] headers;
        readonly byte[] body;
        public readonly Reply Reply = new Reply();
        public readonly MemoryStream Output = new MemoryStream();
        public readonly ManualResetEvent Done = new ManualResetEvent(false);

        public Request(string verb, string rawUrl, string[][] headers, byte[] body)
            : base(PagePart(rawUrl, 0).TrimStart('/'), PagePart(rawUrl, 1), TextWriter.Null)
        {
            this.verb = verb;
            this.rawUrl = rawUrl;
            this.headers = headers;
            this.body = body;
        }

        static string PagePart(string rawUrl, int part)
        {
            string[] parts = rawUrl.Split(new char[] { '?' }, 2);
            return part < parts.Length ? parts[part] : "";
        }

        public override string GetHttpVerbName() { return verb; }
        public override string GetRawUrl() { return rawUrl; }
        public override string GetUriPath() { return PagePart(rawUrl, 0); }
        public override string GetFilePath() { return GetUriPath(); }
        /// <summary>
        /// Always gives empty path info, whereas a server splits any path after the file into path
        /// info; here the whole path counts as the file path.
        /// </summary>
        public override string GetPathInfo() { return ""; }
        public override string GetFilePathTranslated()
        {
            return Path.Combine(GetAppPathTranslated(), HttpUtility.UrlDecode(GetUriPath()).TrimStart('/'));
        }
        /// <summary>
        /// Always gives this fixed address, whereas a server reports the client's own; the listener
        /// only accepts connections on 127.0.0.1.
        /// </summary>
        public override string GetRemoteAddress() { return "127.0.0.1"; }

        public override string GetKnownRequestHeader(int index)
        {
            return Header(GetKnownRequestHeaderName(index));
        }

        public override string GetUnknownRequestHeader(string name)
        {
            return Header(name);
        }

        public override string[][] GetUnknownRequestHeaders()
        {
            List<string[]> unknown = new List<string[]>();
            foreach (string[] header in headers)
                if (GetKnownRequestHeaderIndex(header[0]) < 0)
                    unknown.Add(header);
            return unknown.ToArray();
        }

        string Header(string name)
        {
            foreach (string[] header in headers)
                if (string.Equals(header[0], name, StringComparison.OrdinalIgnoreCase))
                    return header[1];
            return null;
        }

        public override byte[] GetPreloadedEntityBody() { return body; }
        public override bool IsEntireEntityBodyIsPreloaded() { return true; }
        public override int GetPreloadedEntityBodyLength() { return body.Length; }
        public override int GetTotalEntityBodyLength() { return body.Length; }
        public override int ReadEntityBody(byte[] buffer, int size) { return 0; }

        public override void SendStatus(int statusCode, string statusDescription)
        {
            Reply.Status = statusCode;
            Reply.StatusText = statusDescription;
        }

        public override void SendKnownResponseHeader(int index, string value)
        {
            SendUnknownResponseHeader(GetKnownResponseHeaderName(index), value);
        }

        public override void SendUnknownResponseHeader(string name, string value)
        {
            Reply.Headers.Add(new string[] { name, value });
        }

        public override void SendResponseFromMemory(byte[] data, int length)
        {
            Output.Write(data, 0, length);
        }

        public override void SendResponseFromFile(string filename, long offset, long length)
        {
            Output.Write(File.ReadAllBytes(filename), (int)offset, (int)length);
        }

        public override void EndOfRequest() { Done.Set(); }
    }
}
