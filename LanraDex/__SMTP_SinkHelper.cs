namespace LanraDex
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// With ClassInterfaceType.None, COM sees only the implemented __SMTP interface, not an
    /// automatically generated class interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __SMTP_SinkHelper : __SMTP
    {
        /// <summary>
        /// Each delegate field starts null and is public, so the owner assigns handlers directly;
        /// the matching method below forwards its event to it.
        /// </summary>
        public __SMTP_MessageSavedEventHandler m_MessageSavedDelegate;
        public __SMTP_ErrorSMTPEventHandler m_ErrorSMTPDelegate;
        public __SMTP_StatusChangedEventHandler m_StatusChangedDelegate;
        public __SMTP_CloseSMTPEventHandler m_CloseSMTPDelegate;
        public __SMTP_SendSMTPEventHandler m_SendSMTPDelegate;
        public __SMTP_ConnectSMTPEventHandler m_ConnectSMTPDelegate;
        /// <summary>
        /// Set to zero by the constructor; no code in this class reads or changes it.
        /// </summary>
        public int m_dwCookie;

        public void MessageSaved()
        {
            // The null check means an event with no handler is dropped instead of throwing
            // NullReferenceException; every method below follows this pattern.
            if (this.m_MessageSavedDelegate != null)
            {
                this.m_MessageSavedDelegate();
            }
        }

        /// <summary>
        /// Because description is passed by reference, a handler may replace the text and the
        /// caller of ErrorSMTP then sees the new value.
        /// </summary>
        public void ErrorSMTP(short number, ref string description)
        {
            if (this.m_ErrorSMTPDelegate != null)
            {
                this.m_ErrorSMTPDelegate(number, ref description);
            }
        }

        public void StatusChanged(string status)
        {
            if (this.m_StatusChangedDelegate != null)
            {
                this.m_StatusChangedDelegate(status);
            }
        }

        public void CloseSMTP()
        {
            if (this.m_CloseSMTPDelegate != null)
            {
                this.m_CloseSMTPDelegate();
            }
        }

        public void SendSMTP()
        {
            if (this.m_SendSMTPDelegate != null)
            {
                this.m_SendSMTPDelegate();
            }
        }

        public void ConnectSMTP()
        {
            if (this.m_ConnectSMTPDelegate != null)
            {
                this.m_ConnectSMTPDelegate();
            }
        }

        /// <summary>
        /// Only code in this assembly can create a sink, and each one starts with every handler
        /// unset.
        /// </summary>
        internal __SMTP_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_MessageSavedDelegate = null;
            this.m_ErrorSMTPDelegate = null;
            this.m_StatusChangedDelegate = null;
            this.m_CloseSMTPDelegate = null;
            this.m_SendSMTPDelegate = null;
            this.m_ConnectSMTPDelegate = null;
        }
    }
}
