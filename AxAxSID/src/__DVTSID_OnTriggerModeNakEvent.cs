/*
 * Carries one short nErrorCode, stored unchanged, to __DVTSID_OnTriggerModeNakEventHandler
 * subscribers.
 */
namespace AxAxSID
{
	public class __DVTSID_OnTriggerModeNakEvent
	{
		
		public short nErrorCode;
		
		public __DVTSID_OnTriggerModeNakEvent(short nErrorCode)
		{
			this.nErrorCode = nErrorCode;
		}
	}
}
