/*
 * Wraps a single double imageID, stored unchanged by the constructor, for image handlers.
 */
namespace AxAxSID
{
	public class __DVTSID_OnImage2Event
	{
		
		public double imageID;
		
		public __DVTSID_OnImage2Event(double imageID)
		{
			this.imageID = imageID;
		}
	}
}
