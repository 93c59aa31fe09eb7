/*
 * Wraps a MimeKit message in this namespace's own types. The static Parse overloads load a message
 * from a file path, a byte array or a stream, and the byte-array overload goes through the stream
 * one. MainEntity, Header, From and To build a new wrapper on every read. The header wrapper keeps
 * the message's header list and filters it only when Get is called, while an AddressList copies
 * the mailboxes once, when it is built. ToStringData writes the whole message back out as text.
 */
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;

namespace Welrarel.Email.Mime
{
    /// <summary>
    /// A parsed MIME message (parsing by MimeKit)
    /// </summary>
    public class Mime
    {
        private MimeKit.MimeMessage _message;

        public static Mime Parse(string path)
        {
            return new Mime { _message = MimeKit.MimeMessage.Load(path) };
        }

        public static Mime Parse(byte[] data)
        {
            return Parse(new MemoryStream(data));
        }

        public static Mime Parse(Stream stream)
        {
            return new Mime { _message = MimeKit.MimeMessage.Load(stream) };
        }

        public MimeEntity MainEntity { get { return new MimeEntity(_message); } }
        public string BodyText { get { return _message.TextBody; } }
        public string BodyHtml { get { return _message.HtmlBody; } }

        /// <summary>The message as MIME text, lines ended with CRLF</summary>
        public string ToStringData()
        {
            // MimeKit shares FormatOptions.Default, so the CRLF setting goes on a copy and the
            // default itself stays unchanged.
            var options = MimeKit.FormatOptions.Default.Clone();
            options.NewLineFormat = MimeKit.NewLineFormat.Dos;
            var stream = new MemoryStream();
            _message.WriteTo(options, stream);
            return Encoding.UTF8.GetString(stream.ToArray());
        }
    }

    public class MimeEntity
    {
        private readonly MimeKit.MimeMessage _message;

        internal MimeEntity(MimeKit.MimeMessage message)
        {
            _message = message;
        }

        public HeaderFieldCollection Header { get { return new HeaderFieldCollection(_message.Headers); } }
        public AddressList From { get { return new AddressList(_message.From); } }
        public AddressList To { get { return new AddressList(_message.To); } }
        public string Subject { get { return _message.Subject; } }
    }

    public class HeaderFieldCollection
    {
        private readonly MimeKit.HeaderList _headers;

        internal HeaderFieldCollection(MimeKit.HeaderList headers)
        {
            _headers = headers;
        }

        /// <summary>
        /// The fields of a name given with its colon ("X-SCL:"), in any case; null when there is none
        /// </summary>
        public HeaderField[] Get(string name)
        {
            // MimeKit's field name has no colon, so one is added before the case-insensitive
            // match. A field named X-SCL matches "x-scl:", but a name passed without its colon
            // matches nothing. Each match keeps only its value, in header order, and repeated
            // fields are all kept.
            HeaderField[] fields = _headers.Where(h => string.Equals(h.Field + ":", name, System.StringComparison.OrdinalIgnoreCase))
                .Select(h => new HeaderField { Value = h.Value }).ToArray();
            // An empty result becomes null, so callers must test for null rather than for a length
            // of zero.
            return fields.Length == 0 ? null : fields;
        }
    }

    public class HeaderField
    {
        public string Value { get; set; }
    }

    public class AddressList : List<MailboxAddress>
    {
        public AddressList() { }

        /// <summary>
        /// The mailboxes are copied into this list when it is built, so later changes to the
        /// message's list do not show here.
        /// </summary>
        internal AddressList(MimeKit.InternetAddressList list)
            : base(list.Mailboxes.Select(m => new MailboxAddress(m))) { }
    }

    public class MailboxAddress
    {
        private readonly MimeKit.MailboxAddress _address;

        /// <summary>
        /// MimeKit parses the text, and text it cannot read as a mailbox throws rather than giving
        /// an empty address.
        /// </summary>
        public MailboxAddress(string address) : this(MimeKit.MailboxAddress.Parse(address)) { }

        internal MailboxAddress(MimeKit.MailboxAddress address)
        {
            _address = address;
        }

        public string EmailAddress { get { return _address.Address; } }
        /// <summary>
        /// This is MimeKit's formatted mailbox, with the display name when there is one.
        /// EmailAddress, by contrast, gives only the bare address.
        /// </summary>
        public string MailboxString { get { return _address.ToString(); } }
    }
}
