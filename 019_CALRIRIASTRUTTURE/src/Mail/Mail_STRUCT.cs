/*
 * Defines three plain value types for mail: IMAP settings, SMTP settings and a set of addresses.
 * Being structs, they are copied on assignment, so changing a copy leaves the original as it was.
 */
namespace CALRIRIA.STRUTTURE.Mail
{
    public struct IMAPConfig
    {
        public string IMAPHost;
        public int IMAPPort;
        public int IMAPTimeOut;
        public string IMAPSecureSocketOptions;
        public string IMAPUserName;
        public string IMAPPassword;
        public string IMAPCartellaInvio;
    }
    public struct SMTPConfig
    {
        public string SmtpHost;
        public int SmtpPort;
        public int SmtpTimeOut;
        public string SmtpSecureSocketOptions;
        public string SmtpUserName;
        public string SmtpPassword;
        public string SmtpMittentePredefinito;
        public string IndirizzoSDI;
        public string DisplayName;
    }
    public struct SMTPIndirizzi
    {
        public string _from;
        public string _To;
        public string _cc;
        public string _bcc;
    }
}
