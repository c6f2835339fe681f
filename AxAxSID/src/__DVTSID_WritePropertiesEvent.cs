/*
 * Passes a VBRUN.PropertyBag reference, stored as given, to write-properties handlers.
 */
namespace AxAxSID
{
	public class __DVTSID_WritePropertiesEvent
	{
		
		public VBRUN.PropertyBag propBag;
		
		public __DVTSID_WritePropertiesEvent(VBRUN.PropertyBag propBag)
		{
			this.propBag = propBag;
		}
	}
}
