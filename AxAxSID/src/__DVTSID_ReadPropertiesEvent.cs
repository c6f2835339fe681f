/*
 * Passes a VBRUN.PropertyBag reference, stored as given, to read-properties handlers.
 */
namespace AxAxSID
{
	public class __DVTSID_ReadPropertiesEvent
	{
		
		public VBRUN.PropertyBag propBag;
		
		public __DVTSID_ReadPropertiesEvent(VBRUN.PropertyBag propBag)
		{
			this.propBag = propBag;
		}
	}
}
