/*
 * Wraps an untyped System.Array imageInfo, stored as given, so any element type or length fits.
 */
using System;
namespace AxAxSID
{
	
	public class __DVTSID_OnImageWithInfoEvent
	{
		
		public System.Array imageInfo;
		
		public __DVTSID_OnImageWithInfoEvent(System.Array imageInfo)
		{
			this.imageInfo = imageInfo;
		}
	}
}
