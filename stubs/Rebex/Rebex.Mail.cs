// Stand-in for the Rebex components (paid, not to be had here): Rebex.Mail's MailMessage, sent by Rebex.Net.Smtp
// through MailKit/MimeKit. Address properties take address lists as text ("a@x, b@y").
using MimeKit;

namespace Rebex.Mail
{
    public class MailMessage
    {
        public string From { get; set; }
        public string Sender { get; set; }
        public string To { get; set; }
        public string Bcc { get; set; }
        public string Subject { get; set; }
        public string BodyText { get; set; }

        internal MimeMessage ToMimeMessage()
        {
            var m = new MimeMessage { Subject = Subject ?? "", Body = new TextPart("plain") { Text = BodyText ?? "" } };
            if (!string.IsNullOrEmpty(From)) m.From.AddRange(InternetAddressList.Parse(From));
            if (!string.IsNullOrEmpty(Sender)) m.Sender = MailboxAddress.Parse(Sender);
            if (!string.IsNullOrEmpty(To)) m.To.AddRange(InternetAddressList.Parse(To));
            if (!string.IsNullOrEmpty(Bcc)) m.Bcc.AddRange(InternetAddressList.Parse(Bcc));
            return m;
        }
    }
}
