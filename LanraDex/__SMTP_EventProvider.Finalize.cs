namespace LanraDex
{
    using System.Runtime.InteropServices;

    internal sealed partial class __SMTP_EventProvider
    {
        /// <summary>
        /// Unadvises every sink still in the list and releases the connection point. It never
        /// throws, so that Dispose always completes.
        /// </summary>
        public void Finalize()
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint != null)
                {
                    foreach (__SMTP_SinkHelper tmpSinkHelper in this.m_aEventSinkHelpers)
                    {
                        this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                    }
                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                }
            }
            catch (System.Exception)
            {
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
    }
}
