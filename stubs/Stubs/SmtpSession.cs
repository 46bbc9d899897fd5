// Stand-in for the COM SMTP component that LanraDex wraps, which can't be had without COM.
// CreateObject("LanraDex.SMTP") finds it by its ProgId. It sends through
// System.Net.Mail.SmtpClient and raises the component's events on the sinks that LanraDex's own
// event provider advises, as the runtime does for a COM object.
namespace Stubs
{
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Net;
    using System.Net.Mail;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using LanraDex;

    [ProgId("LanraDex.SMTP")]
    public class SmtpSession : SMTP, UCOMIConnectionPointContainer, UCOMIConnectionPoint
    {
        private readonly SortedDictionary<int, __SMTP> sinks = new SortedDictionary<int, __SMTP>();
        private int lastCookie;
        private __SMTP_Event provider;
        private string status;

        // Mono sets up the vtable of a class that implements SMTP___v0 only when these are virtual.
        public virtual void _VtblGap7_482() { }
        public virtual void _VtblGap490() { }
        public virtual void _VtblGap493() { }

        public VBA.Collection Attachments { get; set; }
        public VBA.Collection CustomHeaders { get; set; }
        public authentication_type AuthenticationType { get; set; }
        public string BCC { get; set; }
        public string CC { get; set; }
        public string Charset { get; set; }
        public string ContentType { get; set; }
        public string ContentTransferEncoding { get; set; }
        public string MailFrom { get; set; }
        public string MessageHTML { get; set; }
        public string MessageSubject { get; set; }
        public string MessageText { get; set; }
        public string Password { get; set; }
        public string POPServer { get; set; }
        public int Port { get; set; } = 25;
        public bool RaiseError { get; set; }
        public string SendTo { get; set; }
        public string Server { get; set; }
        public int Timeout { get; set; }
        public string TimeStamp { get; set; }
        public string Username { get; set; }
        public string ClientHostName { get; set; }
        public string ExpiresAfter { get; set; }
        public importance_level Importance { get; set; }
        public string LastSMTPCommand { get; set; }
        public string ReplyTo { get; set; }
        public notification_type Notification { get; set; }
        public sensitivity_level Sensitivity { get; set; }

        public string Status
        {
            get { return status; }
            set
            {
                status = value;
                Raise(sink => sink.StatusChanged(value));
            }
        }

        public void SendEmail()
        {
            try
            {
                using (var client = new SmtpClient(Server, Port))
                {
                    if (AuthenticationType == authentication_type.AuthLogin || AuthenticationType == authentication_type.AuthPlain)
                    {
                        client.Credentials = new NetworkCredential(Username, Password);
                    }
                    Status = "Connecting to " + Server;
                    Raise(sink => sink.ConnectSMTP());
                    Status = "Sending message to " + SendTo;
                    client.Send(Message());
                    Raise(sink => sink.SendSMTP());
                }
                Raise(sink => sink.CloseSMTP());
                Status = "SMTP connection closed";
            }
            catch (Exception ex)
            {
                string description = ex.GetBaseException().Message;
                short number = (short)(ex is SmtpException smtp ? smtp.StatusCode : SmtpStatusCode.GeneralFailure);
                Raise(sink => sink.ErrorSMTP(number, ref description));
                Status = description;
                if (RaiseError)
                {
                    throw;
                }
            }
        }

        public void SaveToEML(string FILE_NAME)
        {
            string pickup = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
            Directory.CreateDirectory(pickup);
            using (var client = new SmtpClient { DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory, PickupDirectoryLocation = pickup })
            {
                client.Send(Message());
            }
            File.Copy(Directory.GetFiles(pickup)[0], FILE_NAME, true);
            Directory.Delete(pickup, true);
            Raise(sink => sink.MessageSaved());
        }

        private MailMessage Message()
        {
            bool html = !string.IsNullOrEmpty(MessageHTML);
            return new MailMessage(MailFrom, SendTo)
            {
                Subject = MessageSubject,
                Body = html ? MessageHTML : MessageText,
                IsBodyHtml = html
            };
        }

        private void Raise(Action<__SMTP> call)
        {
            foreach (__SMTP sink in new List<__SMTP>(sinks.Values))
            {
                call(sink);
            }
        }

        private __SMTP_Event Provider => provider ?? (provider = (__SMTP_Event)Activator.CreateInstance(
            typeof(__SMTP_Event).GetCustomAttribute<ComEventInterfaceAttribute>().EventProvider, this));

        public void add_MessageSaved(__SMTP_MessageSavedEventHandler handler) => Provider.add_MessageSaved(handler);
        public void remove_MessageSaved(__SMTP_MessageSavedEventHandler handler) => Provider.remove_MessageSaved(handler);
        public void add_ErrorSMTP(__SMTP_ErrorSMTPEventHandler handler) => Provider.add_ErrorSMTP(handler);
        public void remove_ErrorSMTP(__SMTP_ErrorSMTPEventHandler handler) => Provider.remove_ErrorSMTP(handler);
        public void add_StatusChanged(__SMTP_StatusChangedEventHandler handler) => Provider.add_StatusChanged(handler);
        public void remove_StatusChanged(__SMTP_StatusChangedEventHandler handler) => Provider.remove_StatusChanged(handler);
        public void add_CloseSMTP(__SMTP_CloseSMTPEventHandler handler) => Provider.add_CloseSMTP(handler);
        public void remove_CloseSMTP(__SMTP_CloseSMTPEventHandler handler) => Provider.remove_CloseSMTP(handler);
        public void add_SendSMTP(__SMTP_SendSMTPEventHandler handler) => Provider.add_SendSMTP(handler);
        public void remove_SendSMTP(__SMTP_SendSMTPEventHandler handler) => Provider.remove_SendSMTP(handler);
        public void add_ConnectSMTP(__SMTP_ConnectSMTPEventHandler handler) => Provider.add_ConnectSMTP(handler);
        public void remove_ConnectSMTP(__SMTP_ConnectSMTPEventHandler handler) => Provider.remove_ConnectSMTP(handler);

        public void FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP)
        {
            // Unlike IConnectionPointContainer::FindConnectionPoint, which reports an unsupported
            // interface ID with the CONNECT_E_NOCONNECTION result, this stub throws
            // ArgumentException. The object itself serves as the only connection point, and only
            // for the __SMTP source interface.
            if (riid != typeof(__SMTP).GUID)
            {
                throw new ArgumentException("No connection point for " + riid);
            }
            ppCP = this;
        }

        /// <summary>
        /// COM's IConnectionPoint::Advise queries the sink for the source interface and returns
        /// CONNECT_E_CANNOTCONNECT when the sink lacks it. This stub casts instead, so an
        /// unsuitable sink throws InvalidCastException. Cookies count up from one and are never
        /// reused within a session.
        /// </summary>
        public void Advise(object pUnkSink, out int pdwCookie)
        {
            pdwCookie = ++lastCookie;
            sinks.Add(pdwCookie, (__SMTP)pUnkSink);
        }

        /// <summary>
        /// COM's IConnectionPoint::Unadvise returns CONNECT_E_NOCONNECTION for a cookie that names
        /// no connection. This stub removes the cookie if it is present and otherwise ignores the
        /// call without an error.
        /// </summary>
        public void Unadvise(int dwCookie)
        {
            sinks.Remove(dwCookie);
        }

        public void EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum) => throw new NotImplementedException();
        public void GetConnectionInterface(out Guid pIID) => throw new NotImplementedException();
        public void GetConnectionPointContainer(out UCOMIConnectionPointContainer ppCPC) => throw new NotImplementedException();
        public void EnumConnections(out UCOMIEnumConnections ppEnum) => throw new NotImplementedException();
    }
}
