/*
 * The control numbers insult categories from 1 to 3, and the members are listed out of numeric
 * order.
 */
namespace AxCtrInsulter
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("6EC40B3F-50A7-4E24-8AD3-204895BE10C0")]
    public enum eCategory
    {
        eMean = 3,
        eShakespeare = 1,
        eStupid = 2
    }
}
