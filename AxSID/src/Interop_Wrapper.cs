/*
 * Declares the managed side of a COM ActiveX control, plus Win32 bitmap header structs and the
 * enums whose integer values cross the COM boundary. Managed code calls DVTSIDClass or the _DVTSID
 * interface, and each call goes through IDispatch to the control under its DispId. Ref parameters
 * carry values back out of those calls. Events flow the other way, through the source interface
 * named in ComSourceInterfaces. Apart from the plain data structs, no type here keeps state of its
 * own: control settings live in the control, and each property get or set goes to it.
 */
namespace AxSID
{
    /// <summary>
    /// Mirrors the Win32 BITMAPFILEHEADER. Its native layout is 2-byte packed, 14 bytes with bfSize
    /// at offset 2; with Pack = 4 the marshaller pads bfType, putting bfSize at offset 4 for a
    /// 16-byte struct, so it cannot be blitted straight over a .bmp file header.
    /// </summary>
    [System.Runtime.InteropServices.StructLayoutAttribute(System.Runtime.InteropServices.LayoutKind.Sequential, Pack = 4)]
    [System.Runtime.InteropServices.GuidAttribute("67696996-4577-403B-9151-C8EEBA7E1641")]
    public struct BITMAPFILEHEADER
    {

        /// <summary>
        /// Two-byte file signature. On little-endian hosts the ASCII characters "BM" read as the
        /// short 0x4D42.
        /// </summary>
        public short bfType;

        /// <summary>
        /// Total file size in bytes, headers included.
        /// </summary>
        public int bfSize;

        /// <summary>
        /// Reserved by the format. Writers set it to zero.
        /// </summary>
        public short bfReserved1;

        /// <summary>
        /// Written as zero, like bfReserved1. With Pack = 4 the offsets are bfType 0, two pad
        /// bytes, bfSize 4, bfReserved1 8, this field 10 and bfOffBits 12, for 16 bytes in all.
        /// </summary>
        public short bfReserved2;

        /// <summary>
        /// Byte offset from the start of the file to the pixel data. For an 8-bit bitmap with a
        /// full palette that is 14 + 40 + 256 * 4 = 1078.
        /// </summary>
        public int bfOffBits;
    }

    /// <summary>
    /// Mirrors the Win32 BITMAPINFOHEADER. All fields are 4-byte aligned at natural offsets, so
    /// Pack = 4 leaves the size at 40 bytes, matching the native layout.
    /// </summary>
    [System.Runtime.InteropServices.StructLayoutAttribute(System.Runtime.InteropServices.LayoutKind.Sequential, Pack = 4)]
    [System.Runtime.InteropServices.GuidAttribute("D306015A-C7D5-4D54-9B37-06451862A2CF")]
    public struct BITMAPINFOHEADER
    {

        /// <summary>
        /// Holds the size of this header, 40. Readers use it to tell header versions apart, so it
        /// must be set before the struct is passed on.
        /// </summary>
        public int biSize;

        /// <summary>
        /// Row width in pixels. Row stride in bytes is ((biWidth * biBitCount + 31) / 32) * 4,
        /// which rounds each row up to whole 4-byte words. For 641 pixels at 24 bits that is
        /// ((15384 + 31) / 32) * 4 = 481 * 4 = 1924 bytes, one byte more than the 1923 bytes of
        /// pixels.
        /// </summary>
        public int biWidth;

        /// <summary>
        /// A positive height means rows are stored bottom-up. A negative height means top-down.
        /// </summary>
        public int biHeight;

        /// <summary>
        /// The bitmap format requires this to be 1.
        /// </summary>
        public short biPlanes;

        /// <summary>
        /// Bits per pixel. Palette length and row stride both follow from it. For example, a
        /// 640-pixel row at 8 bits is 640 bytes, already a multiple of 4, while a 641-pixel row
        /// pads to 644 bytes.
        /// </summary>
        public short biBitCount;

        /// <summary>
        /// Compression code. Zero means uncompressed RGB.
        /// </summary>
        public int biCompression;

        /// <summary>
        /// May be zero for uncompressed images, so do not rely on it. Otherwise it is the stride
        /// times the absolute height; for example 640 * 480 at 8 bits gives 307200.
        /// </summary>
        public int biSizeImage;

        /// <summary>
        /// Horizontal resolution in pixels per metre. 96 dots per inch converts to 96 / 0.0254,
        /// about 3780.
        /// </summary>
        public int biXPelsPerMeter;

        /// <summary>
        /// Vertical resolution in the same unit; square pixels have this equal to biXPelsPerMeter.
        /// </summary>
        public int biYPelsPerMeter;

        /// <summary>
        /// Zero means the palette has the full 2^biBitCount entries.
        /// </summary>
        public int biClrUsed;

        /// <summary>
        /// Number of palette entries needed to show the image; zero means all of them.
        /// </summary>
        public int biClrImportant;
    }

    /// <summary>
    /// Header followed by a fixed 256-entry palette. That makes 40 + 1024 = 1064 bytes whatever the
    /// bit depth, which suits 8-bit images. At other depths the trailing colour entries are simply
    /// carried along.
    /// </summary>
    [System.Runtime.InteropServices.StructLayoutAttribute(System.Runtime.InteropServices.LayoutKind.Sequential, Pack = 4)]
    [System.Runtime.InteropServices.GuidAttribute("8D013CB0-96AC-4112-A7A1-DFD8BC15D60B")]
    public struct BitmapInfo
    {

        /// <summary>
        /// Declared first, so it sits at offset 0 and bmiColors starts at offset 40. biSize must
        /// still hold 40, not the 1064 of the whole struct, because readers use it to find where
        /// the palette begins.
        /// </summary>
        public BITMAPINFOHEADER bmiHeader;

        /// <summary>
        /// ByValArray requires the managed array to hold exactly SizeConst elements when it is
        /// marshalled out. Allocate new RGBQUAD[256] before passing the struct to native code.
        /// </summary>
        [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst = 256)]
        public RGBQUAD[] bmiColors;
    }

    /// <summary>
    /// Runtime-callable wrapper class for the ActiveX control. Every member is an extern
    /// InternalCall dispatched through COM by DispId, so the DispIds, not the method names, must
    /// match the control's type library.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("D15FD010-C653-427D-8E52-5FF1F48ECFAE")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("AxSID.__DVTSID\0\0")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    public class DVTSIDClass : _DVTSID, DVTSID, __DVTSID_Event
    {

        /// <summary>
        /// DispId -552 is the standard OLE DISPID_ABOUTBOX, so containers can find the about box
        /// without knowing this interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void ShowAboutBox();

        /// <summary>
        /// Both arguments are optional and passed by reference. The control may write back through
        /// them, so callers must read RemHost and RemPort again after the call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60030012)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void connect(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.OutAttribute()]
                    [System.Runtime.InteropServices.OptionalAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
                    ref string RemHost,
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.OutAttribute()]
                    [System.Runtime.InteropServices.OptionalAttribute()]
                    ref int RemPort);

        /// <summary>
        /// Takes no arguments and returns nothing. Any outcome can be seen only through the
        /// control's events or properties, or as an exception when the control returns a failing
        /// HRESULT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60030013)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Disconnect();

        /// <summary>
        /// DispIds 0x60030012 for connect up to 0x60030023 for StopImages give one id per method in
        /// declaration order. This one is 0x60030014, between Disconnect and SendByte.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60030014)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void ClearImage();

        /// <summary>
        /// Sends a single raw byte. The byte's meaning is defined by the control, not by this
        /// wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60030015)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SendByte([System.Runtime.InteropServices.InAttribute()] byte data);

        /// <summary>
        /// Returns void, so any reply from the control can reach managed code only through its
        /// events or properties.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60030016)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SendTrigger();

        /// <summary>
        /// Like SendTrigger, it returns nothing and takes nothing.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60030017)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SendProductQuery();

        /// <summary>
        /// The product ID is a 16-bit value passed by reference, and the control may overwrite it
        /// on return.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60030018)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SendProductSelect(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.OutAttribute()]
                    ref short nProdID);

        /// <summary>
        /// Passed by reference as a BSTR, so the string that comes back may differ from the one
        /// sent.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60030019)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SendProductSelectByName(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.OutAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
                    ref string sProductName);

        /// <summary>
        /// Has the same signature as SendProductSelect. Only the DispId tells them apart,
        /// 0x6003001A here against 0x60030018, so swapping the two attributes would send each call
        /// to the other control method without any compile error.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6003001A)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SendProductSelectByID(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.OutAttribute()]
                    ref short nProdID);

        /// <summary>
        /// The new name goes in as a BSTR by reference. A null string marshals as a null BSTR, and
        /// on return the variable holds whatever the control left in it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6003001B)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SendRenameSelectedProduct(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.OutAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
                    ref string sNewName);

        /// <summary>
        /// SendStartTask and SendStopTask have identical signatures and differ only in DispId,
        /// 0x6003001C and 0x6003001D. Each attribute must stay with the matching method name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6003001C)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SendStartTask(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.OutAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
                    ref string sTaskName);

        /// <summary>
        /// sTaskName is ref, so pass a local copy if the caller's own field must keep its value
        /// after the call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6003001D)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SendStopTask(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.OutAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
                    ref string sTaskName);

        /// <summary>
        /// The mode is marshalled as its underlying int. Values must stay in sync with
        /// TriggerModeEnum.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6003001E)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SendTriggerMode(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.OutAttribute()]
                    ref TriggerModeEnum TriggerMode);

        /// <summary>
        /// The mode travels as its int value, Running 0 or Stopped 1, and comes back through the
        /// same variable. Read InspectMode after the call rather than assuming it still holds what
        /// was sent.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6003001F)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SendInspectMode(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.OutAttribute()]
                    ref InspectModeEnum InspectMode);

        /// <summary>
        /// Unlike the Send* methods, this takes the path by value, so nothing is written back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60030020)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SaveImage(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
                    string FilePath);

        /// <summary>
        /// Same signature as SaveImage. The two are told apart only by DispId, 0x60030021 here
        /// against 0x60030020.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60030021)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SaveAcquisitionWindow(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
                    string FilePath);

        /// <summary>
        /// Returns a VARIANT boxed as object. Its runtime type is decided by the control, so
        /// callers should test the type before casting. If the argument is omitted, All (0) is
        /// used.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60030022)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object PlayImages([System.Runtime.InteropServices.InAttribute()] ImageTypeEnum ImageType = ImageTypeEnum.All);

        /// <summary>
        /// Returns a VARIANT as object, like PlayImages. A VT_EMPTY result arrives as null, so
        /// check for null before testing its type.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60030023)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object StopImages();

        /// <summary>
        /// Takes a 16-bit value. The result comes back as a VARIANT rather than a byte, so cast it
        /// only after checking its type.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x600300A5)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object hibyte([System.Runtime.InteropServices.InAttribute()] short wparam);

        /// <summary>
        /// Pairs with hibyte at the next DispId, 0x600300A6 after 0x600300A5. These two ids lie
        /// well outside the 0x60030012 to 0x60030023 run, so a member's DispId cannot be inferred
        /// from its neighbours.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x600300A6)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object lobyte([System.Runtime.InteropServices.InAttribute()] short wparam);

        /// <summary>
        /// Property DispIds are written in decimal. 1745027072 is 0x68030000, and the 18 properties
        /// run from 0x68030000 for RemoteHost up to 0x68030011 for Version, in the reverse of their
        /// declaration order here. The methods continue at 0x60030012.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027089)]
        public virtual extern string Version
        {
            // The BStr return marshalling copies the control's string into a managed string; a
            // null BSTR comes back as null.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] get;
        }

        /// <summary>
        /// Returned as a plain 32-bit int, with only a getter, so managed code cannot change it
        /// through the wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027088)]
        public virtual extern int hdc
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get;
        }

        /// <summary>
        /// Each read goes through IDispatch to the control. A copy cached in managed code can
        /// therefore differ from what a fresh read would return after the control changes.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027087)]
        public virtual extern int hBitmap
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get;
        }

        /// <summary>
        /// Getter and setter both cross to the control, with the enum carried as its int value, 0
        /// to 3. A value outside that range still compiles, since C# enums accept any int by cast,
        /// and the control decides what to do with it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027086)]
        public virtual extern OrientationEnum Orientation
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        /// <summary>
        /// FullSize is 0, so default(ImageSizeEnum) selects it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027085)]
        public virtual extern ImageSizeEnum ImageSize
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        /// <summary>
        /// Reading converts whatever int the control reports into the enum, so the result may be a
        /// value no member names, such as 3. Enum.IsDefined tells a named value from an unnamed
        /// one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027084)]
        public virtual extern CCDSizeEnum CCDSize
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        /// <summary>
        /// A set followed by a get makes two separate calls, and the get returns what the control
        /// then holds, whatever was last set.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027083)]
        public virtual extern ResolutionEnum Resolution
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        /// <summary>
        /// Each get or set is its own IDispatch call. Setting several properties in a row makes one
        /// round trip each, and the control sees each change separately.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027082)]
        public virtual extern ColorModeEnum ColorMode
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        /// <summary>
        /// LongAxis 1 and ShortAxis 2 are separate values, not flags. The enum has no Flags
        /// attribute, and 1 | 2 = 3 names no member.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027081)]
        public virtual extern MirrorEnum Mirror
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        /// <summary>
        /// MarkingEnum has no zero member, so default(MarkingEnum), or an unset field of that type,
        /// holds 0, which is none of Images_Only, ActiveSensors_Only or Sensor_Marking. Set it
        /// explicitly before writing it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027080)]
        public virtual extern MarkingEnum Marking
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        /// <summary>
        /// bool crosses IDispatch as a VARIANT_BOOL, where true is -1 and false is 0; the runtime
        /// converts in both directions.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027079)]
        public virtual extern bool Enabled
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        /// <summary>
        /// A read-only short with no enum behind it, so its values have no names here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027078)]
        public virtual extern short State
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get;
        }

        /// <summary>
        /// BackColor and ForeColor are OLE colours, which AxHost's GetColorFromOleColor and
        /// GetOleColorFromColor convert to and from System.Drawing.Color.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027077)]
        public virtual extern uint BackColor
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        /// <summary>
        /// Uses the same OLE colour form as BackColor. When the high byte is zero, the value is RGB
        /// in 0x00BBGGRR order, so pure red is 0x000000FF and pure blue is 0x00FF0000.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027076)]
        public virtual extern uint ForeColor
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        /// <summary>
        /// A plain short, not an enum, so any 16-bit value compiles; the accepted values are set by
        /// the control.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027075)]
        public virtual extern short BackStyle
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(1745027074)]
        public virtual extern short BorderStyle
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        /// <summary>
        /// Stored as int, and the wrapper passes any value to the control unchanged.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027073)]
        public virtual extern int RemotePort
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        /// <summary>
        /// Get and set both marshal as BSTR. connect takes its own RemHost and RemPort arguments,
        /// and the wrapper does not copy these properties into them.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027072)]
        public virtual extern string RemoteHost
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [param: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] set;
        }

        /// <summary>
        /// The control's events, one per method of __DVTSID, served by __DVTSID_EventProvider as
        /// __DVTSID_Event names it.
        /// </summary>
        public virtual extern event __DVTSID_MouseDownEventHandler MouseDown;
        /// <summary>
        /// Each of these events has its own delegate type, so a handler attached to one event is
        /// never called for another.
        /// </summary>
        public virtual extern event __DVTSID_MouseMoveEventHandler MouseMove;
        public virtual extern event __DVTSID_MouseUpEventHandler MouseUp;
        public virtual extern event __DVTSID_ClickEventHandler Click;
        public virtual extern event __DVTSID_DragEventHandler Drag;
        /// <summary>
        /// OnImage, OnImage2 and OnImageWithInfo are three distinct events. Code that must see
        /// every notification of this kind has to subscribe to each event it needs.
        /// </summary>
        public virtual extern event __DVTSID_OnImageEventHandler OnImage;
        public virtual extern event __DVTSID_OnImage2EventHandler OnImage2;
        public virtual extern event __DVTSID_OnImageWithInfoEventHandler OnImageWithInfo;
        /// <summary>
        /// Several notifications come as Ack and Nak events declared side by side, such as
        /// OnTriggerAck and OnTriggerNak. A handler on only one event of a pair sees only that
        /// outcome.
        /// </summary>
        public virtual extern event __DVTSID_OnTriggerAckEventHandler OnTriggerAck;
        public virtual extern event __DVTSID_OnTriggerNakEventHandler OnTriggerNak;
        public virtual extern event __DVTSID_OnProductQueryAckEventHandler OnProductQueryAck;
        public virtual extern event __DVTSID_OnProductQueryAck2EventHandler OnProductQueryAck2;
        public virtual extern event __DVTSID_OnProductQueryNakEventHandler OnProductQueryNak;
        public virtual extern event __DVTSID_OnProductSelectAckEventHandler OnProductSelectAck;
        public virtual extern event __DVTSID_OnProductSelectNakEventHandler OnProductSelectNak;
        public virtual extern event __DVTSID_OnTriggerModeAckEventHandler OnTriggerModeAck;
        public virtual extern event __DVTSID_OnTriggerModeNakEventHandler OnTriggerModeNak;
        public virtual extern event __DVTSID_OnInspectModeAckEventHandler OnInspectModeAck;
        public virtual extern event __DVTSID_OnInspectModeNakEventHandler OnInspectModeNak;
        public virtual extern event __DVTSID_OnPaintEventHandler OnPaint;
        /// <summary>
        /// A single event, with no Nak counterpart declared.
        /// </summary>
        public virtual extern event __DVTSID_OnConnectEventHandler OnConnect;
        public virtual extern event __DVTSID_OnRenameSelectedProductAckEventHandler OnRenameSelectedProductAck;
        public virtual extern event __DVTSID_OnRenameSelectedProductNakEventHandler OnRenameSelectedProductNak;
        public virtual extern event __DVTSID_OnStartStopTaskAckEventHandler OnStartStopTaskAck;
        public virtual extern event __DVTSID_OnStartStopTaskNakEventHandler OnStartStopTaskNak;
        public virtual extern event __DVTSID_WritePropertiesEventHandler WriteProperties;
        public virtual extern event __DVTSID_ReadPropertiesEventHandler ReadProperties;
        public virtual extern event __DVTSID_InitPropertiesEventHandler InitProperties;
    }

    /// <summary>
    /// Each enum's integer values are part of the COM contract. Renumbering a member changes what
    /// the control receives.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("0B054B6C-A1D8-47BA-95FA-BF96DAD4055A")]
    public enum CCDSizeEnum
    {

        /// <summary>
        /// Zero, so default(CCDSizeEnum) and an unset field hold this member.
        /// </summary>
        CCD_640X480 = 0,

        CCD_1280X1024 = 1,

        /// <summary>
        /// Comparisons such as value &gt;= CCD_1280X1024 also match CCD_Auto (2), so test for
        /// equality instead.
        /// </summary>
        CCD_Auto = 2,
    }

    [System.Runtime.InteropServices.GuidAttribute("D340C9EB-E0F6-4074-BC57-BD5E759783AB")]
    public enum ColorModeEnum
    {

        obvodexAuto = 0,

        obvodexGrayScale = 1,

        obvodexColor = 2,
    }

    /// <summary>
    /// LIFO hands over the newest queued image first, FIFO the oldest first.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("10CEAB31-ACD0-466D-BD9D-D2D145767F42")]
    public enum ImageQPriorityEnum
    {

        /// <summary>
        /// Zero, so default(ImageQPriorityEnum) is LIFO_Priority.
        /// </summary>
        LIFO_Priority = 0,

        FIFO_Priority = 1,
    }

    [System.Runtime.InteropServices.GuidAttribute("997D2F49-1B61-46C3-8545-C540C2F97E86")]
    public enum ImageSizeEnum
    {

        FullSize = 0,

        QuarterSize = 1,

        SixteenthSize = 2,

        Larger4X = 3,

        Larger16X = 4,
    }

    /// <summary>
    /// Values 4 to 7 are the FIFO versions of 0 to 3, in the same order, so a FIFO value is its
    /// base value + 4. For example, Fail_Only (3) becomes Fail_Only_FIFO (7).
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3BC953F6-BB34-4909-A306-1EA3719255BD")]
    public enum ImageTypeEnum
    {

        All = 0,

        Pass_Only = 1,

        Fail_Warn_Only = 2,

        Fail_Only = 3,

        /// <summary>
        /// The value 4 is the only bit that sets the FIFO half apart. ImageType &amp; 3 gives the
        /// base filter and (ImageType &amp; 4) != 0 tells FIFO; for Fail_Warn_Only_FIFO, 6 &amp; 3
        /// = 2 is Fail_Warn_Only.
        /// </summary>
        All_FIFO = 4,

        Pass_Only_FIFO = 5,

        Fail_Warn_Only_FIFO = 6,

        Fail_Only_FIFO = 7,
    }

    /// <summary>
    /// Only this enum uses -1, and it means unknown. Code that maps these values should handle it
    /// apart from the model values.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("A1B7D727-4645-401D-9455-E959985341B4")]
    public enum ImagingType
    {

        /// <summary>
        /// -1, so default(ImagingType) is Model810 (0), not this member; an unset field reads as a
        /// named model rather than as unknown.
        /// </summary>
        ImagingUnknown = -1,

        Model810 = 0,

        Model820 = 1,

        Model720 = 2,

        Model630 = 3,

        /// <summary>
        /// From here to 13 the values rise by one per member in declaration order. Each member
        /// whose name ends in C comes directly after its base: 6 after 5, 8 after 7, 10 after 9 and
        /// 12 after 11. No single bit marks them, so a C member cannot be made by OR-ing a flag.
        /// </summary>
        Legend5X0 = 4,

        Legend5X1 = 5,

        Legend5X1C = 6,

        Legend5X2 = 7,

        Legend5X2C = 8,

        Legend5X3 = 9,

        Legend5X3C = 10,

        Legend5X4 = 11,

        Legend5X4C = 12,

        /// <summary>
        /// 13 is the highest value. Legend5X0 and Legend5X5 have no member with a C suffix.
        /// </summary>
        Legend5X5 = 13,
    }

    [System.Runtime.InteropServices.GuidAttribute("E791DD92-2EE1-43A2-86E9-59172D63D222")]
    public enum InspectModeEnum
    {

        /// <summary>
        /// Zero, so default(InspectModeEnum) is Running.
        /// </summary>
        Running = 0,

        Stopped = 1,
    }

    /// <summary>
    /// The values are negative and not contiguous: -1, -2, -4. Do not iterate over a range or
    /// assume the declaration order matches the numbers.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("7ED331DF-640B-419C-96F6-9CFCC39B3B31")]
    public enum MarkingEnum
    {

        /// <summary>
        /// Enum.GetValues sorts by the unsigned bit pattern. It yields Sensor_Marking (-4,
        /// 0xFFFFFFFC), then ActiveSensors_Only (-2), then Images_Only (-1, 0xFFFFFFFF), an order
        /// that matches neither the declarations nor signed comparison.
        /// </summary>
        Images_Only = -1,

        Sensor_Marking = -4,

        ActiveSensors_Only = -2,
    }

    [System.Runtime.InteropServices.GuidAttribute("3644B955-5283-4B81-B932-006F30C16209")]
    public enum MirrorEnum
    {

        No = 0,

        LongAxis = 1,

        ShortAxis = 2,
    }

    [System.Runtime.InteropServices.GuidAttribute("C295F095-9FB4-4C16-93A1-53A3903BE4D1")]
    public enum OrientationEnum
    {

        /// <summary>
        /// The angle in each name is the value times 90: 0, 90, 180 and 270 for 0 to 3. One more
        /// step is (value + 1) % 4, so TwoSeventyDegrees (3) wraps to ZeroDegrees (0).
        /// </summary>
        ZeroDegrees = 0,

        NinetyDegrees = 1,

        OneEightyDegrees = 2,

        TwoSeventyDegrees = 3,
    }

    [System.Runtime.InteropServices.GuidAttribute("B96A7FAB-3986-4182-BCE6-2BAA9C416030")]
    public enum ResolutionEnum
    {

        /// <summary>
        /// Zero is the default. Values 0 to 2 equal FullSize, QuarterSize and SixteenthSize in
        /// ImageSizeEnum numerically, but moving between the two types needs a cast.
        /// </summary>
        Full = 0,

        Quarter = 1,

        Sixteenth = 2,
    }

    [System.Runtime.InteropServices.GuidAttribute("D05FEA86-DDBC-40F2-9BD2-8CED5E2ED3F3")]
    public enum TriggerModeEnum
    {

        /// <summary>
        /// Zero, so default(TriggerModeEnum) is External.
        /// </summary>
        External = 0,

        Internal = 1,
    }

    /// <summary>
    /// Four bytes in blue, green, red, reserved order. This is the Windows palette layout, not RGB
    /// order. Pack = 1 keeps the struct at exactly 4 bytes, so a 256-entry palette is 1024 bytes.
    /// </summary>
    [System.Runtime.InteropServices.StructLayoutAttribute(System.Runtime.InteropServices.LayoutKind.Sequential, Pack = 1)]
    [System.Runtime.InteropServices.GuidAttribute("86E9F95E-99E8-42D7-B5F5-64373CCCCCE9")]
    public struct RGBQUAD
    {

        /// <summary>
        /// Offset 0. A grey palette entry for level i sets blue, green and red all to i; for i =
        /// 128 the four bytes are 80 80 80 00 in hex.
        /// </summary>
        public byte rgbBlue;

        public byte rgbGreen;

        public byte rgbRed;

        /// <summary>
        /// Offset 3; written as zero in palettes.
        /// </summary>
        public byte rgbReserved;
    }

    /// <summary>
    /// A dispatch-only interface, as InterfaceIsIDispatch makes it. Calls are made by DispId
    /// through IDispatch, so member order does not matter but every DispId must match the class
    /// above and the control.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("48EE3CB7-E034-4B76-B5CA-1EFBD51550A6")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FOleAutomation)]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DVTSID
    {

        /// <summary>
        /// Must keep the same DispIds as DVTSIDClass. If one is changed without the other, the two
        /// call paths reach different control members.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ShowAboutBox();

        /// <summary>
        /// C# allows ref to be left out when calling a method of a ComImport interface, so
        /// connect(host, port) compiles. The compiler then passes temporaries, and anything the
        /// control writes back is lost; keep ref where the returned host or port matters.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60030012)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void connect(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.OutAttribute()]
                    [System.Runtime.InteropServices.OptionalAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
                    ref string RemHost,
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.OutAttribute()]
                    [System.Runtime.InteropServices.OptionalAttribute()]
                    ref int RemPort);

        [System.Runtime.InteropServices.DispIdAttribute(0x60030013)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Disconnect();

        [System.Runtime.InteropServices.DispIdAttribute(0x60030014)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ClearImage();

        /// <summary>
        /// byte is unsigned, 0 to 255, and travels through IDispatch as a one-byte unsigned
        /// VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60030015)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SendByte([System.Runtime.InteropServices.InAttribute()] byte data);

        [System.Runtime.InteropServices.DispIdAttribute(0x60030016)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SendTrigger();

        [System.Runtime.InteropServices.DispIdAttribute(0x60030017)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SendProductQuery();

        /// <summary>
        /// short holds -32768 to 32767. An ID above 32767 must be passed as its wrapped value,
        /// computed with unchecked((short)40000), which gives 40000 - 65536 = -25536.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60030018)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SendProductSelect(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.OutAttribute()]
                    ref short nProdID);

        [System.Runtime.InteropServices.DispIdAttribute(0x60030019)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SendProductSelectByName(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.OutAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
                    ref string sProductName);

        [System.Runtime.InteropServices.DispIdAttribute(0x6003001A)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SendProductSelectByID(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.OutAttribute()]
                    ref short nProdID);

        [System.Runtime.InteropServices.DispIdAttribute(0x6003001B)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SendRenameSelectedProduct(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.OutAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
                    ref string sNewName);

        [System.Runtime.InteropServices.DispIdAttribute(0x6003001C)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SendStartTask(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.OutAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
                    ref string sTaskName);

        [System.Runtime.InteropServices.DispIdAttribute(0x6003001D)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SendStopTask(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.OutAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
                    ref string sTaskName);

        /// <summary>
        /// The enum is passed by reference, so a constant such as TriggerModeEnum.Internal must
        /// first go into a local variable, unless ref is left out and the compiler supplies a
        /// temporary.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6003001E)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SendTriggerMode(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.OutAttribute()]
                    ref TriggerModeEnum TriggerMode);

        [System.Runtime.InteropServices.DispIdAttribute(0x6003001F)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SendInspectMode(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.OutAttribute()]
                    ref InspectModeEnum InspectMode);

        [System.Runtime.InteropServices.DispIdAttribute(0x60030020)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SaveImage(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
                    string FilePath);

        [System.Runtime.InteropServices.DispIdAttribute(0x60030021)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SaveAcquisitionWindow(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
                    string FilePath);

        /// <summary>
        /// The optional default is applied when compiling C#. Late-bound callers must pass
        /// ImageType explicitly.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60030022)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object PlayImages([System.Runtime.InteropServices.InAttribute()] ImageTypeEnum ImageType = ImageTypeEnum.All);

        /// <summary>
        /// The Struct return marshalling turns the VARIANT into a boxed value of its own type, for
        /// example a VT_I2 as short. Cast to that exact type, or use Convert.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60030023)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object StopImages();

        /// <summary>
        /// Unboxing the result with (byte) throws InvalidCastException if the VARIANT holds another
        /// integer type such as short, so check the type first or use Convert.ToByte.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x600300A5)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object hibyte([System.Runtime.InteropServices.InAttribute()] short wparam);

        [System.Runtime.InteropServices.DispIdAttribute(0x600300A6)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object lobyte([System.Runtime.InteropServices.InAttribute()] short wparam);

        /// <summary>
        /// The properties AxDVTSID reads and writes, with the DispIds the wrapper gives them.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027089)]
        string Version
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] get;
        }

        /// <summary>
        /// The interface declares only a getter for exactly four properties: Version, hdc, hBitmap
        /// and State.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027088)]
        int hdc
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get;
        }

        [System.Runtime.InteropServices.DispIdAttribute(1745027087)]
        int hBitmap
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get;
        }

        [System.Runtime.InteropServices.DispIdAttribute(1745027086)]
        OrientationEnum Orientation
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(1745027085)]
        ImageSizeEnum ImageSize
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(1745027084)]
        CCDSizeEnum CCDSize
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(1745027083)]
        ResolutionEnum Resolution
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(1745027082)]
        ColorModeEnum ColorMode
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(1745027081)]
        MirrorEnum Mirror
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(1745027080)]
        MarkingEnum Marking
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(1745027079)]
        bool Enabled
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(1745027078)]
        short State
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get;
        }

        /// <summary>
        /// BackColor and ForeColor are OLE colours, which AxHost's GetColorFromOleColor and
        /// GetOleColorFromColor convert to and from System.Drawing.Color.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027077)]
        uint BackColor
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(1745027076)]
        uint ForeColor
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(1745027075)]
        short BackStyle
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(1745027074)]
        short BorderStyle
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(1745027073)]
        int RemotePort
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set;
        }

        /// <summary>
        /// RemoteHost has the lowest property DispId, 1745027072 (0x68030000). Property DispIds
        /// here run in descending order, so check each one by its value, not by its position.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027072)]
        string RemoteHost
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [param: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] set;
        }
    }
}
