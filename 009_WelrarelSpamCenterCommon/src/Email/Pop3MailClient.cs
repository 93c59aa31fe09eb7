/*
 * Holds one MailKit POP3 client for a whole session. Connect opens the connection and logs in.
 * GetEmailIdList hands out ids from 1 to the message count. GetRawEmail and DeleteEmail turn an id
 * into MailKit's zero-based index, and Disconnect closes the session. Callers must keep that
 * order; nothing here checks it. Connection and login failures throw rather than return false.
 */
using System.Collections.Generic;
using System.IO;
using MailKit.Net.Pop3;
using MailKit.Security;

namespace Welrarel.Email.Pop3
{
    /// <summary>
    /// A POP3 mailbox (protocol by MailKit); mails are numbered from 1 as the server lists them
    /// </summary>
    public class Pop3MailClient
    {
        private readonly Pop3Client _client = new Pop3Client();
        private readonly string _server, _user, _password;
        private readonly int _port;
        private readonly bool _useSsl;

        public Pop3MailClient(string server, int port, bool useSsl, string user, string password)
        {
            _server = server;
            _port = port;
            _useSsl = useSsl;
            _user = user;
            _password = password;
        }

        public bool Connect()
        {
            // When useSsl is true, TLS starts as soon as the connection opens. When it is false,
            // the connection stays plain and no STARTTLS upgrade is tried.
            _client.Connect(_server, _port, _useSsl ? SecureSocketOptions.SslOnConnect : SecureSocketOptions.None);
            _client.Authenticate(_user, _password);
            return true;
        }

        /// <summary>Quits, which makes the server delete the mails marked with DeleteEmail</summary>
        public bool Disconnect()
        {
            _client.Disconnect(true);
            return true;
        }

        public bool GetEmailIdList(ref List<int> emailIds)
        {
            // Ids are appended, so entries already in the caller's list stay. With 3 messages, the
            // list gains 1, 2 and 3.
            for (int i = 1; i <= _client.Count; i++)
                emailIds.Add(i);
            return true;
        }

        public bool GetRawEmail(int emailId, ref string emailText)
        {
            try
            {
                // Id 1 reads index 0. Only a refusal by the server turns into false; any other
                // exception reaches the caller.
                emailText = new StreamReader(_client.GetStream(emailId - 1)).ReadToEnd();
                return true;
            }
            catch (Pop3CommandException)
            {
                return false;
            }
        }

        public bool DeleteEmail(int emailId)
        {
            try
            {
                _client.DeleteMessage(emailId - 1);
                return true;
            }
            catch (Pop3CommandException)
            {
                return false;
            }
        }
    }
}
