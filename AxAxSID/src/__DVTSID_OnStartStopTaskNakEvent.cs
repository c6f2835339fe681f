/*
 * Carries one short nErrorCode, stored unchanged, to __DVTSID_OnStartStopTaskNakEventHandler
 * subscribers.
 */
namespace AxAxSID
{
	public class __DVTSID_OnStartStopTaskNakEvent
	{
		
		public short nErrorCode;
		
		public __DVTSID_OnStartStopTaskNakEvent(short nErrorCode)
		{
			this.nErrorCode = nErrorCode;
		}
	}
}
