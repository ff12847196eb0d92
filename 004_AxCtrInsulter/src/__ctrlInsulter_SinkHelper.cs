/*
 * The control's connection point receives this sink object, and each instance keeps its own
 * connection cookie, which starts at 0.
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
