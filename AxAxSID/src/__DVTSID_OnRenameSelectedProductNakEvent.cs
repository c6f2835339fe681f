/*
 * Carries one short nErrorCode, stored unchanged, for the rename-selected-product handler.
 */
namespace AxAxSID
{
	public class __DVTSID_OnRenameSelectedProductNakEvent
	{
		
		public short nErrorCode;
		
		public __DVTSID_OnRenameSelectedProductNakEvent(short nErrorCode)
		{
			this.nErrorCode = nErrorCode;
		}
	}
}
