namespace MSChart20Lib
{
    using System.Runtime.InteropServices;

    internal sealed partial class _DMSChartEvents_EventProvider
    {
        /// <summary>
        /// The cleanup that Dispose runs: every helper still in the list is unadvised with its
        /// cookie, then the connection point is released, as the last remove does.
        /// </summary>
#pragma warning disable 0465 // a plain method, called by Dispose; not the garbage collector's finalizer
        private void Finalize()
#pragma warning restore 0465
        {
            lock (this)
            {
                if (this.m_ConnectionPoint != null)
                {
                    foreach (_DMSChartEvents_SinkHelper helper in this.m_aEventSinkHelpers)
                    {
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    }
                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    this.m_ConnectionPoint = null;
                    this.m_aEventSinkHelpers = null;
                }
            }
        }
    }
}
