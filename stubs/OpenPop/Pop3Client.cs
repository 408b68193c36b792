// Stands in for OpenPop.NET's OpenPop.Pop3.Pop3Client (not served by any registry): the members the program calls,
// handing on to MailKit's Pop3Client. Message numbers are 1-based as the callers count them.
using System;

namespace OpenPop.Pop3
{
    public class Pop3Client : IDisposable
    {
        private readonly MailKit.Net.Pop3.Pop3Client client = new MailKit.Net.Pop3.Pop3Client();

        public bool Connected => client.IsConnected;

        public void Connect(string hostname, int port, bool useSsl)
        {
            client.Connect(hostname, port, useSsl ? MailKit.Security.SecureSocketOptions.SslOnConnect : MailKit.Security.SecureSocketOptions.None);
        }

        public void Authenticate(string username, string password)
        {
            client.Authenticate(username, password);
        }

        public int GetMessageCount() => client.Count;

        public int GetMessageSize(int messageNumber) => client.GetMessageSize(messageNumber - 1);

        public OpenPop.Mime.Message GetMessage(int messageNumber, object progress = null)
        {
            return new OpenPop.Mime.Message(client.GetMessage(messageNumber - 1));
        }

        public void DeleteMessage(int messageNumber) => client.DeleteMessage(messageNumber - 1);

        public void DeleteAllMessages() => client.DeleteAllMessages();

        // Leaves the session with QUIT, so deletions marked in it take effect.
        public void Disconnect() => client.Disconnect(true);

        public void Dispose() => client.Dispose();
    }
}
