/*
 * Sends mail through MailKit by two paths. The PEC path connects SMTP and IMAP, sends a file to
 * the IndirizzoSDI recipients and then files a copy in the IMAP Sent folder. The notification path
 * sends an HTML message with an optional attachment over SMTP only. Each public SEND method opens
 * its connections, sends and then disconnects in a finally block, with the clients kept in
 * instance fields between those steps. MessaggioMail adds address parsing to MimeMessage, and
 * FileAttachment loads a file into memory as a base64 part.
 */
using MailKit;
using MailKit.Net.Imap;
using MailKit.Net.Smtp;
using MailKit.Security;
using CALRIRIA.STRUTTURE.Mail;
using MimeKit;
using MimeKit.Text;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Security.Cryptography.X509Certificates;
using System.Net.Security;
using MimeKit.Cryptography;

namespace CALRIRIA.UTILITY.MAIL.INVIO
{
	#region InviomailPEC

	/// <summary>
	/// Holds one SMTP client and at most one IMAP client between a Begin step and the matching End
	/// step; failures come back as a false return, with error text in a ref string where the
	/// failing step sets it.
	/// </summary>
	public class InvioMail
	{
		#region [ PROPERTY ]

		/// <summary>
		/// Set by either Begin method and reset to null by EndSendFileWithPEC; null means no open
		/// session, which the Begin and Send methods check first.
		/// </summary>
		SmtpClient _smtpClientPEC ;
		ImapClient _imapClientPEC ;
		SMTPConfig _smtpConfig;
		IMAPConfig _imapConfig;
		#endregion

		#region [ COSTRUTTORI ]

		public InvioMail(CALRIRIA.STRUTTURE.Mail.SMTPConfig ismtpConfig, CALRIRIA.STRUTTURE.Mail.IMAPConfig IimapConfig) 
		{ 
			_smtpConfig = ismtpConfig;
			_imapConfig = IimapConfig;
		}
		/// <summary>
		/// With this constructor _imapConfig stays null, so the IMAP step of the PEC path throws,
		/// which is caught and returns false with the exception text.
		/// </summary>
		public InvioMail(CALRIRIA.STRUTTURE.Mail.SMTPConfig ismtpConfig)
		{
			_smtpConfig = ismtpConfig;
			
		}
		#endregion

		#region [ METODI ]
		/// <returns>TRUE SE SPEDITO FALSE SE NON SPEDITO </returns>
		public bool SEND(string fullFileName,  string subject, string body,ref string iErrore)
		{
			bool lbRetVal = false;
			try 
			{

				if (BeginSendFileWithPEC(ref iErrore) == true)
				{
					// Cleared once both connections are up, so any text left afterwards comes from
					// the send step.
					iErrore = "";
					lbRetVal = SendFileWithPEC(fullFileName, subject, body, ref iErrore);
				}
			}
			catch
			{ }
			finally 
			{
				// Runs on every path, including exceptions, so the next call starts from a fresh
				// connection.
				EndSendFileWithPEC();
			}
			return lbRetVal;
		}
		public bool SEND_MailNotifica(string fullFileName, string subject, string body, ref string iErrore)
		{
			bool lbRetVal = false;
			try
			{

				// Send failures here give false with no error text, because SendFileWithSMTP takes
				// no error parameter.
				if (BeginSendFileWithSMTP(ref iErrore) == true) 
					lbRetVal = SendFileWithSMTP(fullFileName, subject, body);
			}
			catch
			{ }
			finally
			{
				// Closes whatever session is open, here the SMTP one, so the next call reconnects.
				EndSendFileWithPEC();
			}
			return lbRetVal;
		}

		/// <summary>
		/// Checks the configuration by opening and authenticating both the SMTP and the IMAP
		/// connection, then closing them; true means both succeeded.
		/// </summary>
		public bool CheckConnessioneIMAP(ref string ierrore)
        {
			ierrore = "";
			bool lbRetVal = BeginSendFileWithPEC(ref ierrore);
			EndSendFileWithPEC();
			return lbRetVal;
        }
		private bool BeginSendFileWithPEC(ref string ierrore)
		{
			// An existing session is reused without reconnecting.
			if (_smtpClientPEC != null) return true;

			bool lbRetVal = false;
			try 
			{
				_smtpClientPEC = new SmtpClient(new NullProtocolLogger());
				_smtpClientPEC.ServerCertificateValidationCallback += RemoteCertificateValidationCallback;
				// The configured option text must name a SecureSocketOptions member, such as
				// StartTls; other text makes Enum.Parse throw, which gives false with the message
				// in ierrore.
				_smtpClientPEC.Connect(_smtpConfig.SmtpHost, _smtpConfig.SmtpPort, (SecureSocketOptions)Enum.Parse(typeof(SecureSocketOptions), _smtpConfig.SmtpSecureSocketOptions));
				// The configured timeout is in seconds and MailKit takes milliseconds, so 30
				// becomes 30000; zero or below keeps the client default.
				if (_smtpConfig.SmtpTimeOut > 0)
					_smtpClientPEC.Timeout = _smtpConfig.SmtpTimeOut*1000;
				_smtpClientPEC.Authenticate(_smtpConfig.SmtpUserName, _smtpConfig.SmtpPassword);
				lbRetVal = true;


            }
            catch (OperationCanceledException )
            {
				lbRetVal = false;
			}
			catch (Exception ex)
			{
				ierrore = ex.Message;
				lbRetVal = false;
			}
			// IMAP is tried only after SMTP authenticated; if it fails, the SMTP client stays open
			// until the caller's End step, and ierrore gets the full exception text.
			if (lbRetVal == true)
            {
				try
				{
					_imapClientPEC = new ImapClient(new NullProtocolLogger());
					_imapClientPEC.ServerCertificateValidationCallback += RemoteCertificateValidationCallback;
					_imapClientPEC.Connect(_imapConfig.IMAPHost, _imapConfig.IMAPPort, (SecureSocketOptions)Enum.Parse(typeof(SecureSocketOptions), _imapConfig.IMAPSecureSocketOptions));
					if (_imapConfig.IMAPTimeOut > 0)
						_imapClientPEC.Timeout = _imapConfig.IMAPTimeOut * 1000;
					_imapClientPEC.Authenticate(_imapConfig.IMAPUserName, _imapConfig.IMAPPassword);
				}
				catch (OperationCanceledException)
				{
					lbRetVal = false;
				}
				catch (Exception ex)
				{
					ierrore = ex.ToString();
					lbRetVal = false;
				}
			}
			return lbRetVal;
		}

	

		/// <summary>
		/// Disconnect(true) logs out cleanly before each client is set to null, so the next Begin
		/// call reconnects.
		/// </summary>
		private bool EndSendFileWithPEC()
		{
			if (_smtpClientPEC != null)
			{
				_smtpClientPEC.Disconnect(true);
				_smtpClientPEC = null;
			}
			if (_imapClientPEC != null)
			{
				_imapClientPEC.Disconnect(true);
				_imapClientPEC = null;
			}

			return true;
		}

		/// <summary>
		/// Scans the folders of every personal namespace for the Sent special-use flag. The first
		/// subscribed match is returned at once; failing that, the first unsubscribed match found;
		/// with no flagged folder, null.
		/// </summary>
		private IMailFolder GetSentFolder(ImapClient imapClient)
		{
			IMailFolder sentFolder = null;

			// Try to find the Sent folder via a special use flag.
			foreach (var ns in imapClient.PersonalNamespaces)
			{
				IList<IMailFolder> folders = imapClient.GetFolders(ns);
				foreach (IMailFolder folder in folders)
				{
					if (folder.Attributes.HasFlag(FolderAttributes.Sent))
					{
						if (!folder.IsSubscribed)
						{
							if (sentFolder == null)
								sentFolder = folder;
						}
						else
							return folder;
					}
				}
			}
			return sentFolder;
		}

		

		private bool SendFileWithPEC(string fullFileName, string subject, string body, ref string ierrore) 
		{
			// Needs a session opened by BeginSendFileWithPEC.
			if (_smtpClientPEC == null) return false;
			bool lbRetVal = false;
			using (MessaggioMail oMail = new MessaggioMail())
			{
				try
				{
				    // SmtpMittentePredefinito becomes the sender only when it contains '@';
				    // otherwise the login user name is used.
				    if(_smtpConfig.SmtpMittentePredefinito.Contains('@') ) 
						oMail.ParseFromAddress(_smtpConfig.SmtpMittentePredefinito);
					else
						oMail.ParseFromAddress(_smtpConfig.SmtpUserName);

					// IndirizzoSDI may hold several comma-separated recipients.
					oMail.ParseToAddress(_smtpConfig.IndirizzoSDI);
					oMail.Subject = subject;
					// The plain-text body goes first and the file second; the attachment
					// constructor reads the file, so a missing file throws here and returns false
					// with the exception text.
					Multipart multi = new Multipart("mixed");
                    // Text body

					TextPart plainTextBody = new TextPart(TextFormat.Plain);
					plainTextBody.Text = body;
                    
                    multi.Add(plainTextBody);
					multi.Add(new CALRIRIA.UTILITY.MAIL.INVIO.FileAttachment(fullFileName));



					// now set the multipart/mixed as the message body
					oMail.Body = multi; 

					_smtpClientPEC.Send(oMail);
					lbRetVal = true;
				}
				catch (OperationCanceledException ex)
				{
					ierrore = ex.ToString();
					return false;
				}
				catch (Exception ex)
				{
					ierrore = ex.ToString();
					return false;
				}
				// After a successful send, the return value becomes whether an IMAP client exists;
				// with one, a copy is appended to its Sent folder, and errors there are ignored.
				if ((lbRetVal =_imapClientPEC!=null)==true)
				{
					try
					{
						var sent = GetSentFolder(_imapClientPEC);
						if (sent !=null)
							sent.Append(oMail);
					}
					catch(OperationCanceledException)
                    {
                    }
					catch(Exception)
                    {
                    }
				}
			}
			return lbRetVal;
		}

		/// <summary>
		/// Accepts a server certificate only when SslPolicyErrors is None, that is, with no chain,
		/// name or availability error.
		/// </summary>
		public static bool RemoteCertificateValidationCallback(object sender, X509Certificate certificate, X509Chain chain, SslPolicyErrors sslPolicyErrors)
		{
			return sslPolicyErrors == SslPolicyErrors.None;
		}


		private bool BeginSendFileWithSMTP(ref string ierrore)
		{
			if (_smtpClientPEC != null) return true;

			bool lbRetVal = false;
			try
			{
				
				_smtpClientPEC = new SmtpClient(new NullProtocolLogger());
				// Security is chosen from the port, not from configuration: 445 and 465 use TLS
				// from the start, 587 upgrades with STARTTLS, 25 stays plain, and any other port
				// leaves the choice to MailKit.
				switch(_smtpConfig.SmtpPort)
				{
					case 445:
					case 465:
                        _smtpClientPEC.Connect(_smtpConfig.SmtpHost, _smtpConfig.SmtpPort, SecureSocketOptions.SslOnConnect);
                        break;
					case 587 :
						_smtpClientPEC.Connect(_smtpConfig.SmtpHost, _smtpConfig.SmtpPort, SecureSocketOptions.StartTls);
                        break;

					case 25:
						_smtpClientPEC.Connect(_smtpConfig.SmtpHost, _smtpConfig.SmtpPort, SecureSocketOptions.None);
                        break;
					default :
                        _smtpClientPEC.Connect(_smtpConfig.SmtpHost, _smtpConfig.SmtpPort, SecureSocketOptions.Auto);
                        break;
				}
				if (_smtpConfig.SmtpTimeOut > 0)
					_smtpClientPEC.Timeout = _smtpConfig.SmtpTimeOut * 1000;
				_smtpClientPEC.Authenticate(_smtpConfig.SmtpUserName, _smtpConfig.SmtpPassword);
				lbRetVal = true;


			}
			catch (OperationCanceledException)
			{
				lbRetVal = false;
			}
			catch (Exception ex)
			{
				// Only the exception message is kept here, not the full text.
				ierrore = ex.Message;
				lbRetVal = false;
			}
			return lbRetVal;
		}

		private bool EndSendFileWithSMTP()
		{
			if (_smtpClientPEC != null)
			{
				_smtpClientPEC.Disconnect(true);
				_smtpClientPEC = null;
			}
			return true;
		}
		/// <summary>
		/// Builds an HTML message from the configured default sender to the IndirizzoSDI
		/// recipients, with a fixed blind-copy recipient and high importance. Any exception,
		/// including a null file name reaching Trim, returns false.
		/// </summary>
		private bool SendFileWithSMTP(string fullFileName, string subject, string body)
		{
			if (_smtpClientPEC == null) return false;
			bool lbRetVal = false;
			using (MessaggioMail oMail = new MessaggioMail())
			{
				try
				{

					oMail.ParseFromAddress(_smtpConfig.SmtpMittentePredefinito);
					oMail.ParseToAddress(_smtpConfig.IndirizzoSDI);
					oMail.ParseBCCAddress("segreteria@associazione.example");
					oMail.Subject = subject;
					Multipart multi = new Multipart("mixed");
					// Text body

					TextPart plainTextBody = new TextPart(TextFormat.Html);
					plainTextBody.Text = body;

					multi.Add(plainTextBody);
					// A blank or whitespace-only name sends the message with no attachment.
					if (fullFileName.Trim().Length > 0) 
					{
						multi.Add(new CALRIRIA.UTILITY.MAIL.INVIO.FileAttachment(fullFileName));
					}

					// now set the multipart/mixed as the message body
					oMail.Body = multi;
					oMail.Importance = MessageImportance.High;

					_smtpClientPEC.Send(oMail);
					lbRetVal = true;
				}
				catch (OperationCanceledException)
				{
					return false;
				}
				catch (Exception)
				{
					return false;
				}
			}
			return lbRetVal;
		}


        #endregion

    }
	

	/// <summary>
	/// MimeMessage with helpers that parse address strings into its From, To, Cc and Bcc lists,
	/// plus fields and properties that only store values.
	/// </summary>
	public class MessaggioMail : MimeMessage, IDisposable
	{

		public const string DEFAULT_EMAIL_BODY_MESSAGE = "In allegato la stampa in oggetto.";

		#region [ Campi ]

		private string _tipoMessaggio;
		private string _idGroup;
		private string _idFolder;
		private string _idSection;
		private long _idMessaggio;
		private Nullable<DateTime> _data;
		private Nullable<DateTime> _modified;
		private string _idAnagrafica;
		private Nullable<DateTime> _sendAfterData;
		private bool _isUrgent;
		private bool _isArchived;
		private bool _isNotifiyRead;
		private string _stato;

		#endregion

		#region [ Constructors ]

		/// <summary>
		/// Default constructor for a new message.
		/// </summary>
		public MessaggioMail() : base()
				{

				}

		/// <summary>
		/// Initializes a new instance of the <see cref="MessaggioMail"/> class.
		/// </summary>
		/// <param name="from">From.</param>
		/// <param name="to">To.</param>
		public MessaggioMail(string from, string to) : base(from, to)
		{
		}

		/// <summary>
		/// Initializes a new instance of the <see cref="MessaggioMail"/> class.
		/// </summary>
		/// <param name="from">From.</param>
		/// <param name="to">To.</param>
		/// <param name="subject">Subject.</param>
		/// <param name="body">Body.</param>
		public MessaggioMail(string from, string to, string subject, string body)
			: base(from, to, subject, body)
		{
		}

		/// <summary>
		/// Initializes a new instance of the <see cref="MessaggioMail"/> class.
		/// </summary>
		/// <param name="from">From.</param>
		/// <param name="to">To.</param>
		public MessaggioMail(MailboxAddress from, MailboxAddress to) : base(from, to)
		{

		}

		#endregion

		#region [ Methods ]

		/// <summary>
		/// Replaces any earlier sender with the single parsed address.
		/// </summary>
		public void ParseFromAddress(string address)
		{
			From.Clear();
			From.Add(ParseAddress(address));
		}

		/// <summary>
		/// Each list is cleared first, so when the string fails to parse, the null set is ignored
		/// by the Add method and the list stays empty.
		/// </summary>
		public void ParseToAddress(string addressList)
		{
			To.Clear();
			AddToAddress(ParseAddressList(addressList));
		}

		public void ParseCCAddress(string addressList)
		{
			Cc.Clear();
			AddCCAddress(ParseAddressList(addressList));
		}

		public void ParseBCCAddress(string addressList)
		{
			Bcc.Clear();
			AddBCCAddress(ParseAddressList(addressList));
		}

		public void AddToAddress(IEnumerable<MailboxAddress> addresses)
		{
			if (addresses == null) return;

			foreach (var address in addresses)
			{
				To.Add(address);
			}
		}

		public void AddCCAddress(IEnumerable<MailboxAddress> addresses)
		{
			if (addresses == null) return;

			foreach (var address in addresses)
			{
				Cc.Add(address);
			}
		}

		public void AddBCCAddress(IEnumerable<MailboxAddress> addresses)
		{
			if (addresses == null) return;

			foreach (var address in addresses)
			{
				Bcc.Add(address);
			}
		}

		#endregion

		#region [ ] Properties

		public Nullable<DateTime> Data
		{
			get { return _data; }
			set { _data = value; }
		}

		public string IDAnagrafica
		{
			get { return _idAnagrafica; }
			set { _idAnagrafica = value; }
		}

		public string Stato
		{
			get { return _stato; }
			set { _stato = value; }
		}


		#endregion

		#region [   IDisposable  ]

		public void Dispose()
		{
		}


		#endregion

		/// <summary>
		/// Parses a list of addresses into a set of distinct <see cref="MailboxAddress"/> objects.
		/// </summary>
		/// <returns>The list of mailbox addresses.</returns>
		/// <param name="addressList">The list of addresses.</param>
		public static HashSet<MailboxAddress> ParseAddressList(string addressList)
		{
			// An empty or null input gives an empty set.
			var list = new HashSet<MailboxAddress>();

			if (!string.IsNullOrEmpty(addressList))
			{
				try
				{
					// Pieces that are blank after trimming, and repeats the set already holds, are
					// skipped; three pieces with only spaces in the middle one yield two
					// mailboxes.
					var addresses = addressList.Split(new char[] { ',' }, StringSplitOptions.RemoveEmptyEntries);

					foreach (var addr in addresses)
					{
						if (string.IsNullOrEmpty(addr.Trim()))
						{
							continue;
						}

						var mailAddr = MailboxAddress.Parse(addr);
						if (list.Contains(mailAddr))
						{
							continue;
						}

						// Add the address to our list
						list.Add(mailAddr);
					}
				}
				catch
				{
					// One unparsable entry discards the whole list rather than returning the valid
					// ones.
					return null;
				}
			}

			return list;
		}

		/// <summary>
		/// Trims and parses one mailbox; empty input or a parse failure gives null.
		/// </summary>
		public static MailboxAddress ParseAddress(string address)
		{
			if (!string.IsNullOrEmpty(address))
			{
				try
				{
					return MailboxAddress.Parse(address.Trim());
				}
				catch
				{
					return null;
				}
			}
			return null;
		}
	}

	/// <summary>
	/// MIME part whose content is the whole file copied into memory at construction, so the file is
	/// read once and closed before the message is sent.
	/// </summary>
	public class FileAttachment : MimePart
	{
		private readonly System.IO.FileInfo _info;
		private readonly string _fullFileName;
		private readonly System.IO.MemoryStream _fileBytes;
		public FileAttachment(string fullFileName)
		{
			_fullFileName = fullFileName;
			_info = new System.IO.FileInfo(fullFileName);
			FileName = System.IO.Path.GetFileName(fullFileName);
            using (System.IO.Stream fileStream = System.IO.File.OpenRead(fullFileName))
			{
				_fileBytes = new System.IO.MemoryStream() ;
				byte[] oByteBuffer = new byte[8192];
				int bytesRead = 0;
				// Copies in chunks of 8192 bytes, then rewinds to the start so MimeContent reads
				// from the first byte.
				while ((bytesRead = fileStream.Read(oByteBuffer, 0, oByteBuffer.Length)) > 0)
				{
					_fileBytes.Write(oByteBuffer, 0, bytesRead);
				}
				_fileBytes.Seek(0, System.IO.SeekOrigin.Begin);
			}

			Content = new MimeContent(_fileBytes);
			// The part is marked as an attachment and carries the file's creation, last-write and
			// last-access times; base64 keeps binary content intact.
			ContentDisposition = new ContentDisposition(ContentDisposition.Attachment);
			ContentDisposition.CreationDate = System.IO.File.GetCreationTime(FullFileName);
			ContentDisposition.ModificationDate = System.IO.File.GetLastWriteTime(FullFileName);
			ContentDisposition.ReadDate = System.IO.File.GetLastAccessTime(FullFileName);
			ContentTransferEncoding = ContentEncoding.Base64;
		}
		#region [   Proprietà  ]


		public string FullFileName { get { return _fullFileName; } }

		/// <summary>
		/// Gives 0 when there is no file info or the file does not exist.
		/// </summary>
		public long FileSize { get { if (_info == null || _info.Exists == false) return 0; else return _info.Length; } }

		/// <summary>
		/// Checks the disk at each call, and is false for an empty name.
		/// </summary>
		public bool Exists { get { if (string.IsNullOrEmpty(this.FullFileName)) return false; else return System.IO.File.Exists(this.FullFileName); } }
		#endregion
	}
	#endregion
}
