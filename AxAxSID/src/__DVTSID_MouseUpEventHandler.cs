/*
 * Handler signature receiving the sender and a __DVTSID_MouseUpEvent with button, shift and
 * position.
 */
namespace AxAxSID
{
	public delegate void __DVTSID_MouseUpEventHandler(object sender, __DVTSID_MouseUpEvent e);
}
