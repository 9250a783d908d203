#pragma warning disable 1591

namespace DYNAMICTWAINCTRLLib
{
    /// <summary>
    /// Dispatch-only COM interface of the scanner control. Each method is reached through its
    /// DispId, so the ids must stay exactly as they are. Reordering members or renaming them is
    /// harmless, but changing an id calls a different control member.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute((short)(4160))]
    [global::System.Runtime.InteropServices.GuidAttribute("E12F64B2-C13F-42E3-9B0A-E9BE9DEC2C49")]
    [global::System.Runtime.InteropServices.ComImport()]
    public interface IDynamicTwain
    {
        /// <summary>
        /// Most methods report success as a bool rather than by throwing. A false result has to be
        /// checked, because nothing in these declarations turns it into an exception.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(1))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool AcquireImage();
        /// <summary>
        /// Manufacturer, ProductFamily, ProductName and VersionInfo are read/write strings under
        /// DispIds 2 to 5. Each accessor marshals a .NET string as a BSTR. On a set, the runtime
        /// builds a BSTR for the call. On a get, it turns the returned BSTR into a new managed
        /// string and frees the native one.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(2))]
        string Manufacturer
        {
            // InternalCall means the accessor has no managed body. On a ComImport interface the
            // runtime forwards the call to the COM object behind the reference, and the
            // marshalling attributes beside it decide how values are converted on the way.
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(3))]
        string ProductFamily
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(4))]
        string ProductName
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(5))]
        string VersionInfo
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        /// <summary>
        /// Like most commands here it answers with a bool, and a false carries no detail of its
        /// own. The reason has to be read from ErrorCode and ErrorString, because nothing in the
        /// declaration turns the false into an exception.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(6))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool OpenSourceManager();
        /// <summary>
        /// Closing the source manager ends the session that OpenSourceManager began. A source has
        /// to be selected and opened within that session before capabilities or transfers can work.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(7))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool CloseSourceManager();
        /// <summary>
        /// EnableSource and DisableSource form a pair, as do OpenSource and CloseSource and the two
        /// source-manager calls. Keeping each pair balanced on every path, including after a false
        /// result or an exception, is left to the caller.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(8))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool EnableSource();
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(9))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool DisableSource();
        /// <summary>
        /// PendingXfers, a read-only short under DispId 70, is the related count. Reading it before
        /// and after this call shows whether anything was still queued.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(10))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool CancelAllPendingTransfers();
        /// <summary>
        /// SelectSource takes no argument, while SelectSourceByIndex takes a short. With no index
        /// given, the choice is left to the control, and CurrentSourceName can be read afterwards
        /// to learn which source became current.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(11))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool SelectSource();
        /// <summary>
        /// SpecialName with no matching set_ method makes this the getter of a read-only indexed
        /// value, and from C# it is called as the method get_SourceNameItems(i). Its index is a
        /// short, like SourceCount, so a loop such as for (short i = 0; i &lt; SourceCount; i++)
        /// needs no casts. The increment compiles on a short because ++ converts its result back to
        /// short.
        /// </summary>
        [global::System.Runtime.CompilerServices.SpecialName]
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(12))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        string get_SourceNameItems([global::System.Runtime.InteropServices.InAttribute()] short Index);
        /// <summary>
        /// The index is a short, so only values up to 32767 can be passed. It selects from the
        /// sources the source manager lists, and an index outside that list makes the call fail
        /// rather than pick another source.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(13))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool SelectSourceByIndex([global::System.Runtime.InteropServices.InAttribute()] short Index);
        /// <summary>
        /// DefaultSourceName and CurrentSourceName have only getters, so assigning either does not
        /// compile. Choosing a source goes through SelectSource or SelectSourceByIndex instead.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(14))]
        string DefaultSourceName
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(15))]
        string CurrentSourceName
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        /// <summary>
        /// As a short, SourceCount tops out at 32767. Comparing it with an int counter works
        /// through implicit widening. Passing an int index to get_SourceNameItems or
        /// SelectSourceByIndex needs an explicit cast, and in unchecked code that cast wraps
        /// silently: (short)40000 becomes -25536.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(16))]
        short SourceCount
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        /// <summary>
        /// OpenSource and CloseSource sit at DispIds 18 and 19, right after SourceCount's 16. The
        /// ids here are therefore not a dense sequence, and a late-bound caller has to use the
        /// listed ids rather than count members.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(18))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool OpenSource();
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(19))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool CloseSource();
        /// <summary>
        /// ImageXResolution and ImageYResolution are read-only floats, separate from the settable
        /// Resolution. They are two values because the axes can differ, so a physical size divides
        /// each pixel count by its own axis: a width of 2550 at an X resolution of 300 gives 8.5.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(20))]
        float ImageXResolution
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(21))]
        float ImageYResolution
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        /// <summary>
        /// ImageWidth and ImageLength are ints, while the resolutions are floats. A division such
        /// as ImageWidth / ImageXResolution is therefore done in float, and ImageLength is the
        /// vertical pixel count that pairs with ImageYResolution.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(22))]
        int ImageWidth
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(23))]
        int ImageLength
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        /// <summary>
        /// A read-only short. With ImageWidth it gives the size of one row of pixels: at 24 bits
        /// and a width of 2550, 2550 × 24 = 61200 bits, which is 7650 bytes before any row padding
        /// an image format adds.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(26))]
        short ImageBitsPerPixel
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        /// <summary>
        /// This is typed as enumTW_PIXEL_TYPE, unlike the short PixelType property at DispId 109. A
        /// value from the control outside 0 to 2 still arrives as an unnamed enum value, so a
        /// switch over this property needs a default branch.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(28))]
        enumTW_PIXEL_TYPE ImagePixelType
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        /// <summary>
        /// The four ImageLayoutFrame getters return bare floats with no success flag.
        /// GetImageLayout, by contrast, hands back its four values through out parameters together
        /// with a bool.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(30))]
        float ImageLayoutFrameLeft
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(31))]
        float ImageLayoutFrameRight
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(32))]
        float ImageLayoutFrameTop
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(33))]
        float ImageLayoutFrameBottom
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        /// <summary>
        /// ImageLayoutDocumentNumber, ImageLayoutPageNumber and ImageLayoutFrameNumber are
        /// read-only ints. Since the event handlers take no arguments, per-image numbering like
        /// this is read from the control inside a handler such as OnPostTransfer.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(34))]
        int ImageLayoutDocumentNumber
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(35))]
        int ImageLayoutPageNumber
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(36))]
        int ImageLayoutFrameNumber
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        /// <summary>
        /// The argument is one enumTW_MESSAGETYPE value. It asks whether the currently chosen
        /// capability supports that single operation, such as TWQC_SET.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(37))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool CapIfSupported([global::System.Runtime.InteropServices.InAttribute()] enumTW_MESSAGETYPE MessageType);
        /// <summary>
        /// Capability is the selector that the no-argument Cap methods act on. Because it is an
        /// enum over int, any int can be cast into it. A code outside the enum, such as
        /// (enumTW_CAP)4117, still compiles and crosses as that int.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(38))]
        enumTW_CAP Capability
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        /// <summary>
        /// CapGet, CapGetCurrent, CapGetDefault, CapSet and CapReset take no arguments. The
        /// capability, its container type and any value are set as state on the control before the
        /// call, so the order of those assignments matters.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(39))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool CapGetCurrent();
        /// <summary>
        /// CapGet, CapGetCurrent and CapGetDefault differ only in which value they ask for.
        /// CapIfSupported, given TWQC_GET, TWQC_GETCURRENT or TWQC_GETDEFAULT, tests each one in
        /// advance.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(40))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool CapGetDefault();
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(41))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool CapGet();
        /// <summary>
        /// A typical single-value write is: Capability = ICAP_XRESOLUTION, CapType = TWON_ONEVALUE,
        /// CapValue = 300, then CapSet. The call takes nothing, so every input must already be
        /// assigned when it runs.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(42))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool CapSet();
        /// <summary>
        /// Like the other Cap methods, CapReset works on whatever Capability holds at call time. A
        /// reset issued after Capability was changed for another purpose therefore acts on that
        /// newer code.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(43))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool CapReset();
        /// <summary>
        /// CapType holds the container shape from enumTW_CAPTYPE, whose named values run from 3 to
        /// 6. default(enumTW_CAPTYPE) is 0 and matches no name, so a field of this type that was
        /// never assigned holds that unnamed 0.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(44))]
        enumTW_CAPTYPE CapType
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        /// <summary>
        /// CapMinValue, CapMaxValue and CapStepSize describe a TWON_RANGE, whose values are min,
        /// min + step and so on up to max. With 50, 600 and 50 that gives (600 - 50) / 50 + 1 = 12
        /// values. They are doubles, so a step such as 0.1, which has no exact binary form, can
        /// leave a computed last value slightly off max.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(45))]
        double CapMinValue
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(46))]
        double CapMaxValue
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(47))]
        double CapStepSize
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        /// <summary>
        /// CapDefaultValue has only a getter, unlike CapCurrentValue beside it. Code that copies
        /// between the two can therefore only go from default to current.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(48))]
        double CapDefaultValue
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(49))]
        double CapCurrentValue
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        /// <summary>
        /// For an enumeration, the current and default entries are given as positions rather than
        /// values. The current value itself is therefore get_CapItems(CapCurrentIndex), and
        /// CapDefaultIndex can only be read.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(50))]
        int CapCurrentIndex
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(51))]
        int CapDefaultIndex
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        /// <summary>
        /// The get_/set_ pair marked SpecialName forms one indexed property, CapItems, under the
        /// shared DispId 52. Both halves must keep the same id, or reads and writes go to different
        /// members.
        /// </summary>
        [global::System.Runtime.CompilerServices.SpecialName]
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(52))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        double get_CapItems([global::System.Runtime.InteropServices.InAttribute()] int Index);
        /// <summary>
        /// Index picks an item of an array or enumeration container. For a TWON_ENUMERATION with 3
        /// items the valid indexes are 0, 1 and 2.
        /// </summary>
        [global::System.Runtime.CompilerServices.SpecialName]
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(52))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void set_CapItems([global::System.Runtime.InteropServices.InAttribute()] int Index, [global::System.Runtime.InteropServices.InAttribute()] double pVal);
        /// <summary>
        /// This is the string form of the item list under DispId 53. It is marshalled as a BSTR in
        /// both directions, so a null string crosses as a null BSTR.
        /// </summary>
        [global::System.Runtime.CompilerServices.SpecialName]
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(53))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        string get_CapItemsString([global::System.Runtime.InteropServices.InAttribute()] int Index);
        /// <summary>
        /// This is the setter half of DispId 53, taking an int index and a BSTR value. As with
        /// set_CapItems, each call writes one entry, so a list of three strings takes three calls,
        /// at indexes 0, 1 and 2.
        /// </summary>
        [global::System.Runtime.CompilerServices.SpecialName]
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(53))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void set_CapItemsString([global::System.Runtime.InteropServices.InAttribute()] int Index, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string pVal);
        /// <summary>
        /// CapNumItems is the read/write entry count for array and enumeration containers. Reads
        /// through get_CapItems or get_CapItemsString use indexes 0 to CapNumItems - 1, so when the
        /// count is 0 no index is in range.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(54))]
        int CapNumItems
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        /// <summary>
        /// CapValue is the numeric single value. As a double it holds every integer up to 2^53
        /// exactly, and an enum code is written with an explicit cast:
        /// (double)enumTW_PIXEL_TYPE.TWPT_RGB gives 2.0.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(55))]
        double CapValue
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        /// <summary>
        /// CapValueString is the string counterpart of CapValue under its own DispId, marshalled as
        /// a BSTR on both get and set. Writing one of the pair does not, by anything declared here,
        /// change the other.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(56))]
        string CapValueString
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        /// <summary>
        /// The frame getters and CapSetFrame address frames by a short index. Coordinates are
        /// floats in whatever unit ICAP_UNITS currently holds, so read or set the units first.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(57))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        float CapGetFrameLeft([global::System.Runtime.InteropServices.InAttribute()] short Index);
        /// <summary>
        /// Each CapGetFrame method returns a bare float, so unlike the bool methods there is no
        /// success flag. A failed read can only show through ErrorCode, if the control sets it, or
        /// through an exception raised for a failing HRESULT.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(58))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        float CapGetFrameRight([global::System.Runtime.InteropServices.InAttribute()] short Index);
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(59))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        float CapGetFrameTop([global::System.Runtime.InteropServices.InAttribute()] short Index);
        /// <summary>
        /// For frame 0, the call CapSetFrame(0, 0f, 0f, 8.5f, 11f) gives Right 8.5 and Bottom 11,
        /// the values named by CapGetFrameRight(0) and CapGetFrameBottom(0). This follows from the
        /// setter's Left, Top, Right, Bottom order.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(60))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        float CapGetFrameBottom([global::System.Runtime.InteropServices.InAttribute()] short Index);
        /// <summary>
        /// Argument order is Left, Top, Right, Bottom. This differs from the getter naming order
        /// Left, Right, Top, Bottom, so keep the arguments positioned to match.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(61))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool CapSetFrame([global::System.Runtime.InteropServices.InAttribute()] short Index, [global::System.Runtime.InteropServices.InAttribute()] float Left, [global::System.Runtime.InteropServices.InAttribute()] float Top, [global::System.Runtime.InteropServices.InAttribute()] float Right, [global::System.Runtime.InteropServices.InAttribute()] float Bottom);
        /// <summary>
        /// ErrorCode and ErrorString have no setters, so a caller cannot clear them, and tying a
        /// code to one call means reading it right after that call. A code the enum does not name,
        /// such as -1007, still arrives as an unnamed value, for which Enum.IsDefined returns
        /// false.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(62))]
        enumERROR_CODE ErrorCode
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(63))]
        string ErrorString
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        /// <summary>
        /// TransferMode is typed as enumTW_TRANSFERMODE. An unassigned field of that type defaults
        /// to TWSX_NATIVE, because that is the name holding 0.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(68))]
        enumTW_TRANSFERMODE TransferMode
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(70))]
        short PendingXfers
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        /// <summary>
        /// The declaration limits JPEGQuality only to what a short holds, -32768 to 32767. Any
        /// narrower range is enforced by the control, not by this type.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(83))]
        short JPEGQuality
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        /// <summary>
        /// Applies only when ICAP_XFERMECH is set to file transfer (TWSX_FILE = 1). FileFormat uses
        /// the TWFF codes, for example TWFF_TIFFMULTI = 6 for a multi-page TIFF.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(86))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool SetFileXferInfo([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [global::System.Runtime.InteropServices.InAttribute()] enumTW_FILEFORMAT FileFormat);
        /// <summary>
        /// This is a read-only indexed property taking a capability code and one of its values. It
        /// is not marked InAttribute, unlike the other parameters.
        /// </summary>
        [global::System.Runtime.CompilerServices.SpecialName]
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(92))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        string get_CapDescription(short CapName, short CapValue);
        /// <summary>
        /// This and the other If-prefixed properties are declared bool. COM interop marshals a bool
        /// on an interface member as VARIANT_BOOL by default, so true crosses as -1 and false as 0.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(95))]
        bool IfDisableSourceAfterAcquire
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        /// <summary>
        /// IfDuplexEnabled is a settable bool, while Duplex under DispId 106 is a read-only int.
        /// Because Duplex is an int, more than two values can come back, and reading it as yes or
        /// no takes a test such as Duplex != 0.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(96))]
        bool IfDuplexEnabled
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        /// <summary>
        /// IfFeederEnabled can be read and written, but IfFeederLoaded below has only a getter.
        /// Code can switch the feeder on, but it can only observe whether paper is loaded.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(97))]
        bool IfFeederEnabled
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(98))]
        bool IfFeederLoaded
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        /// <summary>
        /// Brightness and Contrast are floats, whereas the generic CapValue path uses doubles. A
        /// float read here widens to double without loss, but a double going the other way needs an
        /// explicit cast and is rounded to float precision.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(100))]
        float Brightness
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(103))]
        float Contrast
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(105))]
        int DataSourceStatus
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(106))]
        int Duplex
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(107))]
        bool IfPaperDetectable
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        /// <summary>
        /// BitDepth, PixelType, Unit and PixelFlavor are shorts with getters and setters. Writing
        /// an enumTW_PIXEL_TYPE value into PixelType takes a cast, for example PixelType =
        /// (short)enumTW_PIXEL_TYPE.TWPT_GRAY, which writes 1.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(108))]
        short BitDepth
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(109))]
        short PixelType
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(110))]
        short Unit
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(111))]
        short PixelFlavor
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(112))]
        bool IfAutoScan
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        /// <summary>
        /// IfDeviceOnline, IfUIControllable and IfPaperDetectable have only getters and report
        /// facts about the device. Checking IfUIControllable before setting IfShowUI to false
        /// avoids asking for a scan without UI from a source that reports it cannot be controlled
        /// that way.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(113))]
        bool IfDeviceOnline
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(114))]
        bool IfUIControllable
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        /// <summary>
        /// Rewind and feed act on a document feeder. They depend on the device supporting
        /// CAP_REWINDPAGE (4106) and CAP_FEEDPAGE (4105); when it does not, they return false.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(115))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool RewindPage();
        /// <summary>
        /// FeedPage and RewindPage take no count, so moving several pages means one call per page,
        /// with each bool result checked.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(116))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool FeedPage();
        /// <summary>
        /// PageSize is a short, not an enum, so nothing at compile time limits which codes are
        /// assigned to it.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(117))]
        short PageSize
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        /// <summary>
        /// Resolution is a single settable float. ImageXResolution and ImageYResolution, by
        /// contrast, report two axes and can only be read.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(118))]
        float Resolution
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(119))]
        bool IfShowIndicator
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(121))]
        bool IfShowUI
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(122))]
        bool IfModalUI
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(124))]
        bool IfTiffMultiPage
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(125))]
        bool IfAutoBright
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(126))]
        bool IfAutoFeed
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        /// <summary>
        /// This is a settable bool. Apart from it, any failing HRESULT already surfaces as an
        /// exception through the runtime, because no member here is marked PreserveSig. Only a
        /// successful call that returns false stays silent.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(127))]
        bool IfThrowException
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        /// <summary>
        /// XferCount is a signed short, so it can hold -1, the TWAIN value for an unlimited count,
        /// and no count above 32767.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(128))]
        short XferCount
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        /// <summary>
        /// The SaveAs methods write the image the control already holds. The file format is fixed
        /// by which method is called, not by the extension in FileName.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(130))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool SaveAsPNG([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(131))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool SaveAsBMP([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(132))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool SaveAsJPEG([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(133))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool SaveAsTIFF([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        /// <summary>
        /// Both clipboard methods take no arguments. CutToClipboard removes the image, but
        /// CopyToClipboard leaves it in the control, so a SaveAs call can still follow a copy.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(140))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool CopyToClipboard();
        /// <summary>
        /// Unlike CopyToClipboard, this also removes the image from the control after copying it.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(141))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool CutToClipboard();
        /// <summary>
        /// hDIB is declared as an int, so it carries 32 bits. Passing it to native code that
        /// expects a handle goes through new IntPtr(hDIB).
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(142))]
        int hDIB
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        /// <summary>
        /// Picture is declared as object. ComAliasName records that its COM type is
        /// stdole.IPictureDisp, and the value is marshalled as an interface, so callers cast it to
        /// that interop type before use. The property has no setter.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(143))]
        [global::System.Runtime.InteropServices.ComAliasNameAttribute("stdole.IPictureDisp")]
        object Picture
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        /// <summary>
        /// TIFFCompressionType is read and written as an int-based enum, so TIFF_PACKBITS at 32773
        /// crosses unchanged. Converting that value to short would wrap it to 32773 - 65536 =
        /// -32763.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(144))]
        enumTIFFCompressionType TIFFCompressionType
        {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        /// <summary>
        /// The four values are returned through out floats. They are only meaningful when the
        /// method returns true.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(145))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool GetImageLayout(out float pLeft, out float pTop, out float pRight, out float pBottom);
        /// <summary>
        /// Argument order is Left, Top, Right, Bottom. ResetImageLayout and GetDefaultImageLayout
        /// refer back to the default layout.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(146))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool SetImageLayout([global::System.Runtime.InteropServices.InAttribute()] float Left, [global::System.Runtime.InteropServices.InAttribute()] float Top, [global::System.Runtime.InteropServices.InAttribute()] float Right, [global::System.Runtime.InteropServices.InAttribute()] float Bottom);
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(147))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool ResetImageLayout();
        /// <summary>
        /// The out parameters follow the order left, top, right, bottom, the same order as
        /// SetImageLayout's arguments. A default layout can therefore be passed straight back:
        /// GetDefaultImageLayout(out l, out t, out r, out b), then SetImageLayout(l, t, r, b).
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(148))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool GetDefaultImageLayout(out float pLeft, out float pTop, out float pRight, out float pBottom);
    }
    /// <summary>
    /// Source interface for events. InterfaceType 2 means IDispatch only, so the control raises
    /// events by DispId, and a sink must answer ids 1 to 6 as mapped here.
    /// </summary>
    [global::System.Runtime.InteropServices.GuidAttribute("E19737AA-2E90-4103-A758-4A916B635F76")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute((short)(4096))]
    [global::System.Runtime.InteropServices.ComImport()]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute((short)(2))]
    public interface _IDynamicTwainEvents
    {
        /// <summary>
        /// Raised after each single image. OnPreAllTransfers and OnPostAllTransfers bracket the
        /// whole batch, so per-page handling belongs here.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(1))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnPostTransfer();
        /// <summary>
        /// OnPostTransfer has id 1 and OnPreTransfer has id 2, even though pre comes first in time.
        /// A sink that maps by id has to keep these exact numbers rather than follow declaration
        /// order.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(2))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnPreTransfer();
        /// <summary>
        /// OnPreAllTransfers pairs with OnPostAllTransfers at id 4. Per-batch setup, such as
        /// resetting a page counter, fits here, with the per-page increment in OnPostTransfer.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(3))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnPreAllTransfers();
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(4))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnPostAllTransfers();
        /// <summary>
        /// An error or a cancel can end a batch, so cleanup must not rely only on
        /// OnPostAllTransfers.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(5))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnTransferError();
        /// <summary>
        /// Every event method returns void and takes nothing, so a handler cannot veto or alter a
        /// cancel. It can only react, reading state back from the control.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute((int)(6))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnTransferCancelled();
    }
    /// <summary>
    /// One handler delegate per event, all taking no arguments. Any data about the transfer has to
    /// be read back from the control inside the handler.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _IDynamicTwainEvents_OnPostAllTransfersEventHandler();
    /// <summary>
    /// ComVisible(false) keeps these delegate types out of what COM sees. They serve managed
    /// handlers only, one per event method of _IDynamicTwainEvents, named after it.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _IDynamicTwainEvents_OnPostTransferEventHandler();
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _IDynamicTwainEvents_OnPreAllTransfersEventHandler();
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _IDynamicTwainEvents_OnPreTransferEventHandler();
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _IDynamicTwainEvents_OnTransferCancelledEventHandler();
    /// <summary>
    /// The six delegates and the six event methods match one to one by name. Adding an event means
    /// adding both, and giving the new method its own DispId in the events interface.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _IDynamicTwainEvents_OnTransferErrorEventHandler();
    /// <summary>
    /// These are the error codes the control reports. Success is 0 and every failure is negative,
    /// so a check for a value below zero catches them all. The numbering has gaps, so do not treat
    /// it as a contiguous range.
    /// </summary>
    public enum enumERROR_CODE
    {
        /// <summary>
        /// TWERR_SUCCESS is the only non-negative code. A test of ErrorCode &gt;= 0 therefore gives
        /// the same answer as comparing with TWERR_SUCCESS for every named member.
        /// </summary>
        TWERR_SUCCESS = 0,
        /// <summary>
        /// Named failures start at -1001 and fall from there. -1007 and -1008 have no name, so
        /// casting either to this enum gives an unnamed value whose ToString is just the number.
        /// </summary>
        TWERR_BUMMER = -1001,
        TWERR_LOWMEMORY = -1002,
        TWERR_NODATASOURCE = -1003,
        TWERR_MAXCONNECTIONS = -1004,
        TWERR_OPERATIONERROR = -1005,
        TWERR_BADCAP = -1006,
        TWERR_BADPROTOCOL = -1009,
        TWERR_BADVALUE = -1010,
        TWERR_SEQERROR = -1011,
        TWERR_BADDEST = -1012,
        TWERR_CAPUNSUPPORTED = -1013,
        TWERR_CAPBADOPERATION = -1014,
        TWERR_CAPSEQERROR = -1015,
        TWERR_DENIED = -1016,
        TWERR_FILEEXISTS = -1017,
        TWERR_FILENOTFOUND = -1018,
        TWERR_NOTEMPTY = -1019,
        TWERR_PAPERJAM = -1020,
        TWERR_PAPERDOUBLEFEED = -1021,
        TWERR_FILEWRITEERROR = -1022,
        TWERR_CHECKDEVICEONLINE = -1023,
        TWERR_OPENDSM = -1030,
        TWERR_SEQUENCE = -1031,
        TWERR_CANCEL = -1032,
        TWERR_INDEX = -1033,
        TWERR_VALUE = -1034,
        TWERR_IMAGE = -1035,
        TWERR_ERROR_READFILE = -1036,
        /// <summary>
        /// From here the codes come in blocks by name: JPEG around -1070, TIFF around -1080, BMP at
        /// -1090, PNG at -1100 and the extension code at -1110. A range test such as code &lt;=
        /// -1070 &amp;&amp; code &gt;= -1079 picks out the JPEG group, including -1073.
        /// </summary>
        TWERR_JPEG_BMP = -1070,
        TWERR_JPEG = -1071,
        TWERR_JPEG_TRUECOLOR_8GRAY_ONLY = -1073,
        TWERR_TIFF_GENERAL = -1080,
        TWERR_TIFF_FORMAT_NOTSUPPORTED = -1081,
        TWERR_BMP = -1090,
        TWERR_PNG = -1100,
        TWERR_EXTENSION = -1110,
    }
    /// <summary>
    /// Pairs of names share a value: TIFF_T4 equals TIFF_FAX3 (3) and TIFF_T6 equals TIFF_FAX4 (4).
    /// A switch on this enum therefore cannot hold a case for both names in a pair.
    /// </summary>
    public enum enumTIFFCompressionType
    {
        /// <summary>
        /// TIFF_AUTO is 0, which is also default(enumTIFFCompressionType), so an unassigned field
        /// of this type holds TIFF_AUTO.
        /// </summary>
        TIFF_AUTO = 0,
        TIFF_NONE = 1,
        TIFF_RLE = 2,
        /// <summary>
        /// TIFF_FAX3 and TIFF_T4 share a value, so Enum.ToString for 3 returns one of the two names
        /// without saying which. Logs and UI text cannot count on getting a particular one.
        /// </summary>
        TIFF_FAX3 = 3,
        TIFF_T4 = 3,
        TIFF_FAX4 = 4,
        TIFF_T6 = 4,
        TIFF_LZW = 5,
        /// <summary>
        /// PackBits uses the standard TIFF compression tag value 32773, not the next number in
        /// sequence.
        /// </summary>
        TIFF_PACKBITS = 32773,
    }
    /// <summary>
    /// Codes follow the TWAIN capability numbering. General CAP_ values start at 4096 (0x1000) and
    /// image ICAP_ values at 4352 (0x1100), while the first four codes are low-numbered core
    /// capabilities. The codes are passed to the device as they stand, so they must not be
    /// renumbered.
    /// </summary>
    public enum enumTW_CAP
    {
        /// <summary>
        /// CAP_XFERCOUNT is 1, and ICAP_COMPRESSION to ICAP_XFERMECH are 256 to 259, or 0x0100 to
        /// 0x0103. They sit below the 0x1000 block, so a test like code &gt;= 4096 does not catch
        /// every CAP_ name.
        /// </summary>
        CAP_XFERCOUNT = 1,
        ICAP_COMPRESSION = 256,
        ICAP_PIXELTYPE = 257,
        ICAP_UNITS = 258,
        ICAP_XFERMECH = 259,
        /// <summary>
        /// CAP_AUTHOR begins the 0x1000 block, and hex shows the offsets more plainly:
        /// CAP_POWERDOWNTIME at 4148 is 0x1034.
        /// </summary>
        CAP_AUTHOR = 4096,
        CAP_CAPTION = 4097,
        CAP_FEEDERENABLED = 4098,
        CAP_FEEDERLOADED = 4099,
        CAP_TIMEDATE = 4100,
        CAP_SUPPORTEDCAPS = 4101,
        CAP_EXTENDEDCAPS = 4102,
        CAP_AUTOFEED = 4103,
        CAP_CLEARPAGE = 4104,
        CAP_FEEDPAGE = 4105,
        CAP_REWINDPAGE = 4106,
        CAP_INDICATORS = 4107,
        CAP_SUPPORTEDCAPSEXT = 4108,
        CAP_PAPERDETECTABLE = 4109,
        CAP_UICONTROLLABLE = 4110,
        CAP_DEVICEONLINE = 4111,
        CAP_AUTOSCAN = 4112,
        CAP_THUMBNAILSENABLED = 4113,
        CAP_DUPLEX = 4114,
        CAP_DUPLEXENABLED = 4115,
        CAP_ENABLEDSUIONLY = 4116,
        /// <summary>
        /// The values skip here, with no names for 4117 or 4119. Stepping from the first code to
        /// the last by adding 1 therefore visits numbers that are not members, while Enum.GetValues
        /// lists only the named ones.
        /// </summary>
        CAP_ENDORSER = 4118,
        CAP_ALARMS = 4120,
        CAP_ALARMVOLUME = 4121,
        CAP_AUTOMATICCAPTURE = 4122,
        CAP_TIMEBEFOREFIRSTCAPTURE = 4123,
        CAP_TIMEBETWEENCAPTURES = 4124,
        CAP_CLEARBUFFERS = 4125,
        CAP_MAXBATCHBUFFERS = 4126,
        CAP_DEVICETIMEDATE = 4127,
        CAP_POWERSUPPLY = 4128,
        CAP_CAMERAPREVIEWUI = 4129,
        CAP_PAGEMULTIPLEACQUIRE = 4131,
        CAP_SERIALNUMBER = 4132,
        CAP_FILESYSTEM = 4133,
        CAP_PRINTER = 4134,
        CAP_PRINTERENABLED = 4135,
        CAP_PRINTERINDEX = 4136,
        CAP_PRINTERMODE = 4137,
        CAP_PRINTERSTRING = 4138,
        CAP_PRINTERSUFFIX = 4139,
        CAP_LANGUAGE = 4140,
        CAP_FEEDERALIGNMENT = 4141,
        CAP_FEEDERORDER = 4142,
        CAP_PAPERBINDING = 4143,
        CAP_REACQUIREALLOWED = 4144,
        CAP_PASSTHRU = 4145,
        CAP_BATTERYMINUTES = 4146,
        CAP_BATTERYPERCENTAGE = 4147,
        CAP_POWERDOWNTIME = 4148,
        /// <summary>
        /// ICAP_AUTOBRIGHT opens the 0x1100 block, and ICAP_AUTOMATICROTATE at 4434 is 0x1152.
        /// Every code in this enum is below 32767, so a cast to short for get_CapDescription keeps
        /// the value unchanged.
        /// </summary>
        ICAP_AUTOBRIGHT = 4352,
        ICAP_BRIGHTNESS = 4353,
        ICAP_CONTRAST = 4355,
        ICAP_CUSTHALFTONE = 4356,
        ICAP_EXPOSURETIME = 4357,
        ICAP_FILTER = 4358,
        ICAP_FLASHUSED = 4359,
        ICAP_GAMMA = 4360,
        ICAP_HALFTONES = 4361,
        ICAP_HIGHLIGHT = 4362,
        ICAP_IMAGEFILEFORMAT = 4364,
        ICAP_LAMPSTATE = 4365,
        ICAP_LIGHTSOURCE = 4366,
        ICAP_ORIENTATION = 4368,
        ICAP_PHYSICALWIDTH = 4369,
        ICAP_PHYSICALHEIGHT = 4370,
        ICAP_SHADOW = 4371,
        ICAP_FRAMES = 4372,
        ICAP_XNATIVERESOLUTION = 4374,
        ICAP_YNATIVERESOLUTION = 4375,
        ICAP_XRESOLUTION = 4376,
        ICAP_YRESOLUTION = 4377,
        ICAP_MAXFRAMES = 4378,
        ICAP_TILES = 4379,
        ICAP_BITORDER = 4380,
        ICAP_CCITTKFACTOR = 4381,
        ICAP_LIGHTPATH = 4382,
        ICAP_PIXELFLAVOR = 4383,
        ICAP_PLANARCHUNKY = 4384,
        ICAP_ROTATION = 4385,
        ICAP_SUPPORTEDSIZES = 4386,
        ICAP_THRESHOLD = 4387,
        ICAP_XSCALING = 4388,
        ICAP_YSCALING = 4389,
        ICAP_BITORDERCODES = 4390,
        ICAP_PIXELFLAVORCODES = 4391,
        ICAP_JPEGPIXELTYPE = 4392,
        ICAP_TIMEFILL = 4394,
        ICAP_BITDEPTH = 4395,
        ICAP_BITDEPTHREDUCTION = 4396,
        ICAP_UNDEFINEDIMAGESIZE = 4397,
        ICAP_MINIMUMHEIGHT = 4400,
        ICAP_MINIMUMWIDTH = 4401,
        ICAP_AUTODISCARDBLANKPAGES = 4404,
        ICAP_FLIPROTATION = 4406,
        ICAP_BARCODEDETECTIONENABLED = 4407,
        ICAP_SUPPORTEDBARCODETYPES = 4408,
        ICAP_BARCODEMAXSEARCHPRIORITIES = 4409,
        ICAP_BARCODESEARCHPRIORITIES = 4410,
        ICAP_BARCODESEARCHMODE = 4411,
        ICAP_BARCODEMAXRETRIES = 4412,
        ICAP_BARCODETIMEOUT = 4413,
        ICAP_ZOOMFACTOR = 4414,
        ICAP_PATCHCODEDETECTIONENABLED = 4415,
        ICAP_SUPPORTEDPATCHCODETYPES = 4416,
        ICAP_PATCHCODEMAXSEARCHPRIORITIES = 4417,
        ICAP_PATCHCODESEARCHPRIORITIES = 4418,
        ICAP_PATCHCODESEARCHMODE = 4419,
        ICAP_PATCHCODEMAXRETRIES = 4420,
        ICAP_PATCHCODETIMEOUT = 4421,
        ICAP_FLASHUSED2 = 4422,
        ICAP_IMAGEFILTER = 4423,
        ICAP_NOISEFILTER = 4424,
        ICAP_OVERSCAN = 4425,
        ICAP_AUTOMATICBORDERDETECTION = 4432,
        ICAP_AUTOMATICDESKEW = 4433,
        ICAP_AUTOMATICROTATE = 4434,
    }
    /// <summary>
    /// Sets the container shape for CapGet and CapSet. TWON_ONEVALUE holds a single value,
    /// TWON_RANGE holds min, max and step, and arrays and enumerations are read through CapItems.
    /// </summary>
    public enum enumTW_CAPTYPE
    {
        /// <summary>
        /// Numbering starts at 3, so no named container shape has the value 0. Checking CapType
        /// against a named member, rather than against zero, is the only way to tell whether a
        /// shape was chosen.
        /// </summary>
        TWON_ARRAY = 3,
        TWON_ENUMERATION = 4,
        TWON_ONEVALUE = 5,
        TWON_RANGE = 6,
    }
    /// <summary>
    /// These are TWAIN file-format codes for SetFileXferInfo. TWFF_JFIF (4) is the JPEG choice.
    /// </summary>
    public enum enumTW_FILEFORMAT
    {
        /// <summary>
        /// TWFF_TIFF is 0, which is also default(enumTW_FILEFORMAT). A SetFileXferInfo call fed
        /// from an unassigned field therefore asks for TWFF_TIFF rather than TWFF_TIFFMULTI.
        /// </summary>
        TWFF_TIFF = 0,
        TWFF_PICT = 1,
        TWFF_BMP = 2,
        TWFF_XBM = 3,
        TWFF_JFIF = 4,
        TWFF_FPX = 5,
        TWFF_TIFFMULTI = 6,
        TWFF_PNG = 7,
        TWFF_SPIFF = 8,
        TWFF_EXIF = 9,
    }
    /// <summary>
    /// The values are single bits (1, 2, 4, 8, 16), so they can be combined into a mask of
    /// supported operations. For example, GET plus SET gives 3. CapIfSupported is still given one
    /// value at a time.
    /// </summary>
    public enum enumTW_MESSAGETYPE
    {
        /// <summary>
        /// The enum has no Flags attribute, so a combined mask such as TWQC_GETDEFAULT |
        /// TWQC_GETCURRENT, which is 12, prints as 12 rather than as two names. A membership test
        /// is written as (mask &amp; enumTW_MESSAGETYPE.TWQC_SET) != 0.
        /// </summary>
        TWQC_GET = 1,
        TWQC_SET = 2,
        TWQC_GETDEFAULT = 4,
        TWQC_GETCURRENT = 8,
        TWQC_RESET = 16,
    }
    /// <summary>
    /// ImagePixelType returns this enum, while PixelType uses plain shorts. TWPT_BW, TWPT_GRAY and
    /// TWPT_RGB are 0, 1 and 2, and converting between the two forms always needs an explicit cast.
    /// </summary>
    public enum enumTW_PIXEL_TYPE
    {
        TWPT_BW = 0,
        TWPT_GRAY = 1,
        TWPT_RGB = 2,
    }
    /// <summary>
    /// The value for ICAP_XFERMECH. It decides whether images arrive natively, as files described
    /// by SetFileXferInfo, or through memory buffers.
    /// </summary>
    public enum enumTW_TRANSFERMODE
    {
        /// <summary>
        /// Because these values are meant for ICAP_XFERMECH, they can also go through the generic
        /// capability path: CapValue = (double)enumTW_TRANSFERMODE.TWSX_FILE writes 1.0.
        /// </summary>
        TWSX_NATIVE = 0,
        TWSX_FILE = 1,
        TWSX_MEMORY = 2,
    }
}
