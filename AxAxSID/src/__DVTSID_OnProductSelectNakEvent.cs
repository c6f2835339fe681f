/*
 * Carries one short nErrorCode, stored unchanged, to __DVTSID_OnProductSelectNakEventHandler
 * subscribers.
 */
namespace AxAxSID
{
	public class __DVTSID_OnProductSelectNakEvent
	{
		
		public short nErrorCode;
		
		public __DVTSID_OnProductSelectNakEvent(short nErrorCode)
		{
			this.nErrorCode = nErrorCode;
		}
	}
}
