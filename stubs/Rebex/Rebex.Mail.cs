// Stand-in for the Rebex components (paid, not to be had here); laid from the compile-only skeleton.
namespace Rebex.Mail
{
    public class MailMessage
    {
        public MailMessage() { }
        public MailMessage(object arg0, params object[] args) : this() { }
        public object Bcc { get; set; }
        public object BodyText { get; set; }
        public object From { get; set; }
        public object Sender { get; set; }
        public object Subject { get; set; }
        public object To { get; set; }
    }
}
