/*
 * Handler signature receiving the sender and a __DVTSID_MouseMoveEvent with button, shift and
 * position.
 */
namespace AxAxSID
{
	public delegate void __DVTSID_MouseMoveEventHandler(object sender, __DVTSID_MouseMoveEvent e);
}
