// Stands in for OpenPop.NET's OpenPop.Mime.Message and OpenPop.Mime.MessagePart (not served by any registry): the
// members the program calls, handing on to MimeKit's MimeMessage and MimePart.
using System.Collections.Generic;
using System.IO;
using MimeKit;

namespace OpenPop.Mime
{
    public class Message
    {
        private readonly MimeMessage message;

        public Message(MimeMessage message) { this.message = message; }

        public Message(byte[] rawMessageContent) : this(MimeMessage.Load(new MemoryStream(rawMessageContent))) { }

        public List<MessagePart> FindAllAttachments()
        {
            var parts = new List<MessagePart>();
            // Only MimeKit's MimePart entries are kept, so an attached e-mail, which MimeKit gives
            // as a MessagePart, is left out, while OpenPop lists it among the attachments.
            foreach (var entity in message.Attachments)
                if (entity is MimePart part) parts.Add(new MessagePart(part));
            return parts;
        }
    }

    public class MessagePart
    {
        private readonly MimePart part;

        public MessagePart(MimePart part) { this.part = part; }

        public string FileName => part.FileName ?? "(no name)";

        public byte[] Body
        {
            get
            {
                using (var stream = new MemoryStream())
                {
                    part.Content?.DecodeTo(stream);
                    return stream.ToArray();
                }
            }
        }
    }
}
