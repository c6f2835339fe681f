/*
 * Bundles m_ProductInfo typed as System.Object with numProducts and currentProdID, all stored as
 * given, so any value, including an array, fits.
 */
using System;
namespace AxAxSID
{
	
	public class __DVTSID_OnProductQueryAckEvent
	{
		
		public System.Object m_ProductInfo;
		
		public int numProducts;
		
		public short currentProdID;
		
		public __DVTSID_OnProductQueryAckEvent(System.Object m_ProductInfo, int numProducts, short currentProdID)
		{
			this.m_ProductInfo = m_ProductInfo;
			this.numProducts = numProducts;
			this.currentProdID = currentProdID;
		}
	}
}
