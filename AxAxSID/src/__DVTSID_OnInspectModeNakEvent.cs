/*
 * Carries one short nErrorCode, stored unchanged, to __DVTSID_OnInspectModeNakEventHandler
 * subscribers.
 */
namespace AxAxSID
{
	public class __DVTSID_OnInspectModeNakEvent
	{
		
		public short nErrorCode;
		
		public __DVTSID_OnInspectModeNakEvent(short nErrorCode)
		{
			this.nErrorCode = nErrorCode;
		}
	}
}
