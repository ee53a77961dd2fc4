// Stand-in for sevSoft.sevMail.SMTP: checks the server's SMTP greeting on Connect and sends the
// collected mail with System.Net.Mail.SmtpClient on SendMail.
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Mail;
using System.Net.Sockets;

namespace sevSoft.sevMail
{
    public class SMTP
    {
        public enum SMTPAuthentificationMode { None, bySystem }

        readonly List<string> attachments = new List<string>();
        bool connected;

        public string ServerName { get; set; } = "";
        public int ServerPort { get; set; } = 25;
        public string UserName { get; set; } = "";
        public string Password { get; set; } = "";
        public SMTPAuthentificationMode SMTPAUTH { get; set; }
        public string SenderEMail { get; set; } = "";
        public string SenderName { get; set; } = "";
        public string Recipient { get; set; } = "";
        public string Subject { get; set; } = "";
        public string Message { get; set; } = "";
        public string MessageHTML { get; set; } = "";
        // 1 (highest) .. 5 (lowest), as in the X-Priority header.
        public int Priority { get; set; } = 3;

        public void AttachmentAdd(string path) => attachments.Add(path);
        public void AttachmentClear() => attachments.Clear();

        // True when the server answers with an SMTP "220" greeting within 5 seconds.
        public bool Connect()
        {
            connected = false;
            try
            {
                using (var client = new TcpClient())
                {
                    if (!client.ConnectAsync(ServerName, ServerPort).Wait(5000)) return false;
                    NetworkStream stream = client.GetStream();
                    stream.ReadTimeout = stream.WriteTimeout = 5000;
                    var reader = new StreamReader(stream);
                    connected = (reader.ReadLine() ?? "").StartsWith("220");
                    var writer = new StreamWriter(stream) { NewLine = "\r\n" };
                    writer.WriteLine("QUIT");
                    writer.Flush();
                }
            }
            catch (Exception) { }
            return connected;
        }

        public void Disconnect() => connected = false;

        // 1 when the server accepted the mail, 0 when it cannot be reached, -1 when sending failed.
        public int SendMail()
        {
            if (!connected && !Connect()) return 0;
            try
            {
                using (var mail = new MailMessage())
                using (var client = new SmtpClient(ServerName, ServerPort))
                {
                    mail.From = new MailAddress(SenderEMail, SenderName);
                    foreach (string to in Recipient.Split(new[] { ';', ',' }, StringSplitOptions.RemoveEmptyEntries))
                        mail.To.Add(to.Trim());
                    mail.Subject = Subject;
                    mail.IsBodyHtml = !string.IsNullOrEmpty(MessageHTML);
                    mail.Body = mail.IsBodyHtml ? MessageHTML : Message;
                    mail.Priority = Priority <= 2 ? MailPriority.High : Priority >= 4 ? MailPriority.Low : MailPriority.Normal;
                    foreach (string file in attachments) mail.Attachments.Add(new Attachment(file));
                    if (SMTPAUTH != SMTPAuthentificationMode.None && UserName != "")
                        client.Credentials = new NetworkCredential(UserName, Password);
                    client.Send(mail);
                    return 1;
                }
            }
            catch (Exception) { return -1; }
        }
    }
}
