// Stand-in for the VB6 runtime's type library (VBRUN), which no package registry serves. It
// declares only the types that the interop parts and their ActiveX wrappers name, with no
// members, since none is called. On Windows the controls hand over the runtime's own objects.
namespace VBRUN
{
    /// <summary>The property bag a control reads and writes its saved properties through.</summary>
    public interface PropertyBag
    {
    }

    /// <summary>The data object that OLE drag and drop events carry.</summary>
    public interface DataObject
    {
    }

    /// <summary>The mouse pointer shapes a control can show; no shape is named here.</summary>
    public enum MousePointerConstants
    {
    }
}
