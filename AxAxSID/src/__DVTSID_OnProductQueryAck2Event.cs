/*
 * Bundles an untyped System.Array m_ProdInfo with numProducts and currentProdID; the constructor
 * stores all three as given, and nothing ties numProducts to the array's length.
 */
using System;
namespace AxAxSID
{
	
	public class __DVTSID_OnProductQueryAck2Event
	{
		
		public System.Array m_ProdInfo;
		
		public int numProducts;
		
		public short currentProdID;
		
		public __DVTSID_OnProductQueryAck2Event(System.Array m_ProdInfo, int numProducts, short currentProdID)
		{
			this.m_ProdInfo = m_ProdInfo;
			this.numProducts = numProducts;
			this.currentProdID = currentProdID;
		}
	}
}
