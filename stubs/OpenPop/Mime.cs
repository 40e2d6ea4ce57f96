// Stand-in for the OpenPop.NET library (OpenPop.Mime), which NuGet does not serve here.
// It holds only what 087_FatturazioneElettronica uses: a mail message loaded from an .eml file, its
// attachments, and saving one of them; MimeKit parses the message.
using System.Collections.Generic;
using System.IO;
using MimeKit;

namespace OpenPop.Mime
{
    /// <summary>A mail message read from a file.</summary>
    public class Message
    {
        private readonly MimeMessage message;

        private Message(MimeMessage message)
        {
            this.message = message;
        }

        public static Message Load(FileInfo file)
        {
            using (var stream = file.OpenRead())
                return new Message(MimeMessage.Load(stream));
        }

        /// <summary>Every part of the message that is an attachment, nested messages included.</summary>
        public List<MessagePart> FindAllAttachments()
        {
            var parts = new List<MessagePart>();
            foreach (var entity in message.Attachments)
                parts.Add(new MessagePart(entity));
            return parts;
        }
    }

    /// <summary>One part of a message.</summary>
    public class MessagePart
    {
        private readonly MimeEntity entity;

        internal MessagePart(MimeEntity entity)
        {
            this.entity = entity;
        }

        public string FileName => entity is MimePart part ? part.FileName ?? string.Empty : (entity.ContentDisposition?.FileName ?? string.Empty);

        /// <summary>Writes the decoded content of the part to the file.</summary>
        public void Save(FileInfo file)
        {
            using (var stream = file.Create())
            {
                if (entity is MimePart part)
                    part.Content.DecodeTo(stream);
                else if (entity is MimeKit.MessagePart nested)
                    nested.Message.WriteTo(stream);
            }
        }
    }
}
