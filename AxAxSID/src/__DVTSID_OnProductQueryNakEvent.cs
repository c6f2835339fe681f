/*
 * Carries one short nErrorCode, stored unchanged, to __DVTSID_OnProductQueryNakEventHandler
 * subscribers.
 */
namespace AxAxSID
{
	public class __DVTSID_OnProductQueryNakEvent
	{
		
		public short nErrorCode;
		
		public __DVTSID_OnProductQueryNakEvent(short nErrorCode)
		{
			this.nErrorCode = nErrorCode;
		}
	}
}
