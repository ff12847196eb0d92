/*
 * Event sink object implementing the control's __ctrlInsulter interface, with a cookie field that
 * starts at zero.
 */
namespace AxCtrInsulter
{
    using System.Runtime.InteropServices;

    [ClassInterface(ClassInterfaceType.None)]
    internal sealed class __ctrlInsulter_SinkHelper : __ctrlInsulter
    {
        public int m_dwCookie;

        internal __ctrlInsulter_SinkHelper()
        {
            this.m_dwCookie = 0;
        }
    }
}
