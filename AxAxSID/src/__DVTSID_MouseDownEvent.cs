/*
 * Holds one mouse-down's button, shift state and x/y position as public fields, copied unchanged
 * from the constructor.
 */
namespace AxAxSID
{
	public class __DVTSID_MouseDownEvent
	{
		
		public short button;
		
		public short shift;
		
		public float x;
		
		public float y;
		
		public __DVTSID_MouseDownEvent(short button, short shift, float x, float y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}
}
