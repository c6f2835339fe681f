/*
 * Eight control states, Idle (0) through SavingApp (7); numbers follow declaration order, so
 * reordering or inserting members changes them.
 */
namespace AxOBVODEXMgr
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Windows.Forms;

    [Guid("326887A6-E801-4744-A1DA-614463182DB0")]
    public enum CtrlState
    {
        Idle,
        Browsing,
        Editing,
        SettingDiag,
        LoadingFirm,
        RestoringSystem,
        BackingUpSystem,
        SavingApp
    }
}
