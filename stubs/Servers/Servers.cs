// Stand-in for the servers the add-in names by host, all on 127.0.0.1:
// update download (www.update-server.example, www.update-host.example: GET /downloads/<file>),
// licence server (www.license-server.example/index.php?option=com_hikaserial: always refuses),
// mail (smtp.vendor.example:587, each message stored as .eml) and the bug-report receiver
// (bugs.vendor.example/scoutSubmit.asp, form fields stored to a file; https when --cert is given).
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Security;
using System.Net.Sockets;
using System.Security.Cryptography.X509Certificates;
using System.Text;
using System.Threading;

static class Servers
{
    static string data, files;
    static X509Certificate2 cert;
    static int seq;
    static readonly Encoding Latin1 = Encoding.GetEncoding(28591);

    static int Main(string[] args)
    {
        int http = 80, https = 443, smtp = 587;
        var o = new Dictionary<string, string>();
        for (int i = 0; i + 1 < args.Length; i += 2) o[args[i]] = args[i + 1];
        if (args.Length % 2 != 0 || !o.TryGetValue("--data", out data))
        {
            Console.Error.WriteLine("usage: Servers.exe --data DIR [--files DIR] [--http 80] [--https 443] [--smtp 587] [--cert F.pfx]");
            return 2;
        }
        files = o.TryGetValue("--files", out var f) ? f : Path.Combine(data, "downloads");
        if (o.TryGetValue("--http", out var p)) http = int.Parse(p);
        if (o.TryGetValue("--https", out p)) https = int.Parse(p);
        if (o.TryGetValue("--smtp", out p)) smtp = int.Parse(p);
        if (o.TryGetValue("--cert", out p)) cert = new X509Certificate2(p, "");
        foreach (var d in new[] { files, Path.Combine(data, "mail"), Path.Combine(data, "bugs") }) Directory.CreateDirectory(d);

        if (http > 0) Listen(http, c => Http(c, false));
        if (https > 0 && cert != null) Listen(https, c => Http(c, true));
        if (smtp > 0) Listen(smtp, Smtp);
        Log($"ready: http {http}, https {(cert != null ? https : 0)}, smtp {smtp}, files {files}");
        Thread.Sleep(Timeout.Infinite);
        return 0;
    }

    static void Listen(int port, Action<TcpClient> handle)
    {
        var l = new TcpListener(IPAddress.Loopback, port);
        l.Start();
        new Thread(() =>
        {
            for (;;)
            {
                var c = l.AcceptTcpClient();
                ThreadPool.QueueUserWorkItem(_ =>
                {
                    try { using (c) handle(c); }
                    catch (Exception e) { Log($"port {port}: {e.GetType().Name}: {e.Message}"); }
                });
            }
        }) { IsBackground = true }.Start();
    }

    static void Log(string s)
    {
        s = $"{DateTime.Now:yyyy-MM-dd HH:mm:ss} {s}";
        lock (Latin1)
        {
            Console.WriteLine(s);
            File.AppendAllText(Path.Combine(data, "servers.log"), s + "\n");
        }
    }

    static string NewName(string dir, string prefix, string ext) =>
        Path.Combine(data, dir, $"{prefix}{DateTime.Now:yyyyMMdd-HHmmss}-{Interlocked.Increment(ref seq)}{ext}");

    // ---- HTTP/1.1, one request per connection (Content-Length bodies) ----
    static void Http(TcpClient c, bool tls)
    {
        Stream s = c.GetStream();
        if (tls) { var ss = new SslStream(s); ss.AuthenticateAsServer(cert); s = ss; }
        var head = new StringBuilder();
        while (!head.ToString().EndsWith("\r\n\r\n"))
        {
            int b = s.ReadByte();
            if (b < 0) return;
            head.Append((char)b);
        }
        var lines = head.ToString().Split(new[] { "\r\n" }, StringSplitOptions.RemoveEmptyEntries);
        var req = lines[0].Split(' ');
        var h = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
        foreach (var l in lines) { int i = l.IndexOf(':'); if (i > 0) h[l.Substring(0, i).Trim()] = l.Substring(i + 1).Trim(); }
        if (h.TryGetValue("Expect", out var ex) && ex.ToLower() == "100-continue") Write(s, "HTTP/1.1 100 Continue\r\n\r\n");
        var body = new byte[h.TryGetValue("Content-Length", out var cl) ? int.Parse(cl) : 0];
        for (int n = 0, r; n < body.Length; n += r) if ((r = s.Read(body, n, body.Length - n)) <= 0) return;

        string method = req[0], target = req.Length > 1 ? req[1] : "/", host = h.TryGetValue("Host", out var hv) ? hv : "";
        int q = target.IndexOf('?');
        string path = q < 0 ? target : target.Substring(0, q), query = q < 0 ? "" : target.Substring(q + 1);
        string text = Encoding.UTF8.GetString(body);
        int code = 200; string type = "text/xml; charset=utf-8"; byte[] answer;
        Log($"{(tls ? "https" : "http")} {method} {host}{target} ({body.Length} bytes)");

        if (path.StartsWith("/downloads/") && (method == "GET" || method == "HEAD"))
        {
            string name = Uri.UnescapeDataString(path.Substring(11)), file = Path.Combine(files, name);
            bool ok = name.Length > 0 && name.IndexOfAny(new[] { '/', '\\' }) < 0 && name != ".." && File.Exists(file);
            answer = ok ? File.ReadAllBytes(file) : Encoding.UTF8.GetBytes("not found\n");
            code = ok ? 200 : 404;
            type = !ok || name.EndsWith(".txt") ? "text/plain" : "application/octet-stream";
        }
        else if (path == "/index.php")
        {
            // Licence check/consume: the stand-in knows no serial, so every answer is a refusal.
            var f = Form(query);
            if (f.Count == 0 && text.Contains("?")) f = Form(text.Substring(text.IndexOf('?') + 1));
            f.TryGetValue("task", out var task);
            string serial = f.TryGetValue(task == "consume" ? "hikaserial[serial_data]" : "hikaserial[serial]", out var sv) ? sv : "";
            f.TryGetValue("hikaserial[serial_extra_data][myUser]", out var user);
            string status = task == "check" ? "unknown" : task == "consume" ? "refused" : null;
            if (f.TryGetValue("option", out var opt) && opt == "com_hikaserial" && status != null)
            {
                Log($"licence {task} serial '{serial}' user '{user}': {status}");
                answer = Encoding.UTF8.GetBytes("<?xml version=\"1.0\" encoding=\"utf-8\"?>\n<hikaserial><serial value=\""
                    + SecurityElementEscape(serial) + "\" status=\"" + status + "\"/></hikaserial>\n");
            }
            else { code = 404; type = "text/plain"; answer = Encoding.UTF8.GetBytes("unknown request\n"); }
        }
        else if (path == "/scoutSubmit.asp")
        {
            var f = Form(query);
            if ((h.TryGetValue("Content-Type", out var ct) ? ct : "").StartsWith("application/x-www-form-urlencoded"))
                foreach (var kv in Form(text)) f[kv.Key] = kv.Value;
            var sb = new StringBuilder();
            foreach (var kv in f) sb.Append("[").Append(kv.Key).Append("]\n").Append(kv.Value).Append("\n\n");
            string file = NewName("bugs", "report-", ".txt");
            File.WriteAllText(file, sb.ToString());
            Log($"bug report {f.Count} fields -> {file}");
            answer = Encoding.UTF8.GetBytes("<?xml version=\"1.0\" encoding=\"utf-8\"?>\n<Success>"
                + SecurityElementEscape(f.TryGetValue("ScoutDefaultMessage", out var m) && m != "" ? m : "Thank you, the report was stored.") + "</Success>\n");
        }
        else { code = 404; type = "text/plain"; answer = Encoding.UTF8.GetBytes("not found\n"); }

        Write(s, $"HTTP/1.1 {code} {(code == 200 ? "OK" : "Not Found")}\r\nContent-Type: {type}\r\nContent-Length: {answer.Length}\r\nConnection: close\r\n\r\n");
        if (method != "HEAD") s.Write(answer, 0, answer.Length);
        s.Flush();
        if (tls) ((SslStream)s).Close();
    }

    static void Write(Stream s, string t) { var b = Latin1.GetBytes(t); s.Write(b, 0, b.Length); s.Flush(); }

    static string SecurityElementEscape(string v) => System.Security.SecurityElement.Escape(v ?? "");

    static Dictionary<string, string> Form(string s)
    {
        var d = new Dictionary<string, string>();
        foreach (var part in s.Split('&'))
        {
            if (part == "") continue;
            int i = part.IndexOf('=');
            string k = i < 0 ? part : part.Substring(0, i), v = i < 0 ? "" : part.Substring(i + 1);
            d[Uri.UnescapeDataString(k.Replace('+', ' '))] = Uri.UnescapeDataString(v.Replace('+', ' '));
        }
        return d;
    }

    // ---- SMTP sink: EHLO/HELO, STARTTLS (with --cert), AUTH PLAIN/LOGIN (any credentials), MAIL, RCPT, DATA ----
    static void Smtp(TcpClient c)
    {
        Stream s = c.GetStream();
        StreamReader r = null; StreamWriter w = null;
        Action open = () => { r = new StreamReader(s, Latin1); w = new StreamWriter(s, Latin1) { NewLine = "\r\n", AutoFlush = true }; };
        open();
        string from = null, user = null; var to = new List<string>(); bool tls = false;
        w.WriteLine("220 smtp.vendor.example ESMTP stand-in");
        for (string line; (line = r.ReadLine()) != null;)
        {
            string cmd = line.Split(' ')[0].ToUpperInvariant(), arg = line.Length > cmd.Length ? line.Substring(cmd.Length + 1).Trim() : "";
            switch (cmd)
            {
                case "EHLO":
                    w.WriteLine("250-smtp.vendor.example");
                    if (cert != null && !tls) w.WriteLine("250-STARTTLS");
                    w.WriteLine("250-AUTH PLAIN LOGIN");
                    w.WriteLine("250 8BITMIME");
                    break;
                case "HELO": w.WriteLine("250 smtp.vendor.example"); break;
                case "STARTTLS" when cert != null && !tls:
                    w.WriteLine("220 2.0.0 Ready to start TLS");
                    var ss = new SslStream(s); ss.AuthenticateAsServer(cert); s = ss; tls = true; open();
                    from = null; to.Clear();
                    break;
                case "AUTH":
                    var a = arg.Split(' ');
                    if (a[0].ToUpperInvariant() == "PLAIN")
                    {
                        string b64 = a.Length > 1 ? a[1] : Ask(w, r, "");
                        var parts = Latin1.GetString(Convert.FromBase64String(b64)).Split('\0');
                        user = parts.Length > 1 ? parts[1] : "";
                    }
                    else if (a[0].ToUpperInvariant() == "LOGIN")
                    {
                        user = Latin1.GetString(Convert.FromBase64String(a.Length > 1 ? a[1] : Ask(w, r, "VXNlcm5hbWU6")));
                        Ask(w, r, "UGFzc3dvcmQ6");
                    }
                    else { w.WriteLine("504 5.5.4 Unrecognized authentication type"); break; }
                    w.WriteLine("235 2.7.0 Authentication successful");
                    break;
                case "MAIL": from = Addr(arg); to.Clear(); w.WriteLine("250 2.1.0 Ok"); break;
                case "RCPT":
                    if (from == null) { w.WriteLine("503 5.5.1 MAIL first"); break; }
                    to.Add(Addr(arg)); w.WriteLine("250 2.1.5 Ok"); break;
                case "DATA":
                    if (to.Count == 0) { w.WriteLine("503 5.5.1 RCPT first"); break; }
                    w.WriteLine("354 End data with <CR><LF>.<CR><LF>");
                    var msg = new StringBuilder();
                    for (string l; (l = r.ReadLine()) != "." ;)
                    {
                        if (l == null) return;
                        msg.Append(l.StartsWith(".") ? l.Substring(1) : l).Append("\r\n");
                    }
                    string file = NewName("mail", "", ".eml");
                    File.WriteAllText(file, msg.ToString(), Latin1);
                    Log($"mail from <{from}> to <{string.Join(">, <", to)}> (auth '{user}', {msg.Length} bytes) -> {file}");
                    w.WriteLine("250 2.0.0 Ok: queued as " + Path.GetFileNameWithoutExtension(file));
                    from = null; to.Clear();
                    break;
                case "RSET": from = null; to.Clear(); w.WriteLine("250 2.0.0 Ok"); break;
                case "NOOP": w.WriteLine("250 2.0.0 Ok"); break;
                case "QUIT": w.WriteLine("221 2.0.0 Bye"); return;
                default: w.WriteLine("502 5.5.2 Command not recognized"); break;
            }
        }
    }

    static string Ask(StreamWriter w, StreamReader r, string prompt) { w.WriteLine("334 " + prompt); return r.ReadLine() ?? ""; }

    static string Addr(string arg)
    {
        int i = arg.IndexOf('<'), j = arg.IndexOf('>');
        return i >= 0 && j > i ? arg.Substring(i + 1, j - i - 1) : arg.Substring(arg.IndexOf(':') + 1).Trim();
    }
}
