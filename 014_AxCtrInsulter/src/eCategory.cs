/*
 * Insult styles passed to the control; no member has value zero.
 */
namespace AxCtrInsulter
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("E912C779-2198-4FD6-8B93-8B5C4A9445D5")]
    public enum eCategory
    {
        eMean = 3,
        eShakespeare = 1,
        eStupid = 2
    }
}
