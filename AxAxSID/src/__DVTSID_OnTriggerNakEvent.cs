/*
 * Carries one short nErrorCode, stored unchanged, to __DVTSID_OnTriggerNakEventHandler
 * subscribers.
 */
namespace AxAxSID
{
	public class __DVTSID_OnTriggerNakEvent
	{
		
		public short nErrorCode;
		
		public __DVTSID_OnTriggerNakEvent(short nErrorCode)
		{
			this.nErrorCode = nErrorCode;
		}
	}
}
