/*
 * Handler signature receiving the sender and a __DVTSID_MouseDownEvent with button, shift and
 * position.
 */
namespace AxAxSID
{
	public delegate void __DVTSID_MouseDownEventHandler(object sender, __DVTSID_MouseDownEvent e);
}
