/*
 * Names two kinds of code, Firmware (0) and Bootcode (1), under a fixed COM GUID.
 */
namespace AxOBVODEXMgr
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Windows.Forms;

    [Guid("76C4E5B8-B6BB-4876-A625-E434746A7D98")]
    public enum CodeType
    {
        Firmware,
        Bootcode
    }
}
