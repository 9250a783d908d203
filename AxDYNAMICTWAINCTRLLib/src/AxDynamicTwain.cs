/*
 * Wraps a COM scanner control in a Windows Forms control. Each public property and method checks
 * the ocx field and then passes the call to the control's interface unchanged, with no caching and
 * no conversion except in the Picture getter. On Windows, AxHost fills ocx through
 * AttachInterfaces; elsewhere CreateHandle fills it, and until then every member throws
 * InvalidActiveXStateException. The control's events reach an AxDynamicTwainEventMulticaster that
 * is built with this wrapper. On Windows that multicaster is attached through CreateSink and
 * detached through DetachSink, and off Windows it is subscribed directly. The six internal Raise
 * methods fire the six public events.
 */
using System;
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Windows.Forms;
namespace AxDYNAMICTWAINCTRLLib
{
	/// <summary>
	/// Hosts the scanner ActiveX control through AxHost. The GUID in the ClsidAttribute and the one
	/// passed to the base constructor must stay identical, or the designer and the runtime would
	/// create different controls. Every member forwards to ocx, which stays null until
	/// AttachInterfaces (off Windows, CreateHandle) has run. A call made before that, or after the
	/// interface cast has failed, throws InvalidActiveXStateException instead of a
	/// NullReferenceException.
	/// </summary>
	[DesignTimeVisible(true)]
	[AxHost.ClsidAttribute("{6198b9a6-1849-4a45-8c7b-a7f4d2c27c51}")]
	[DefaultEvent("OnPostTransfer")]
	public class AxDynamicTwain : AxHost
	{
		/// <summary>
		/// Set by AttachInterfaces, or off Windows by CreateHandle. It is null before the control's
		/// handle and underlying object exist.
		/// </summary>
		private DYNAMICTWAINCTRLLib.IDynamicTwain ocx = null;
		/// <summary>
		/// CreateSink on Windows, or CreateHandle off Windows, builds a new instance each time it
		/// runs and passes this wrapper to its constructor. Any earlier instance is replaced, and
		/// nothing in this class sets the field back to null.
		/// </summary>
		private AxDynamicTwainEventMulticaster eventMulticaster = null;
		/// <summary>
		/// Stays null if CreateSink failed. DetachSink depends on its own catch to cope with that.
		/// </summary>
		private AxHost.ConnectionPointCookie cookie = null;
		/// <summary>
		/// AxHost creates the COM object from this CLSID. The object is not reachable through ocx
		/// until AttachInterfaces assigns it.
		/// </summary>
		public AxDynamicTwain () : 
				base("6198b9a6-1849-4a45-8c7b-a7f4d2c27c51")
		{
		}
		/// <summary>
		/// Hidden from designer serialization so no live control value is written into generated
		/// form code. Every property below follows the same pattern.
		/// </summary>
		[DispId(2)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string Manufacturer
		{
			// The member name and the invoke kind in the exception are plain strings, so they must
			// be edited by hand if the property is renamed. Otherwise the error would name a
			// member that no longer exists.
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("Manufacturer", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Manufacturer;
			}
			// The value goes to the control as it is, with no length or null check on this side.
			// Whatever the control does with an empty or null string decides the outcome.
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("Manufacturer", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Manufacturer = value;
			}
		}// Manufacturer

		/// <summary>
		/// The attributes are in a different order than on Manufacturer, which changes nothing.
		/// DispId(3) records the dispatch identifier of the matching member of the control, so it
		/// has to stay in step with the control's type library.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(3)]
		public virtual string ProductFamily
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("ProductFamily", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ProductFamily;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("ProductFamily", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.ProductFamily = value;
			}
		}// ProductFamily

		/// <summary>
		/// Named CtlProductName rather than ProductName because Control already defines a
		/// ProductName member. It still reads and writes ocx.ProductName.
		/// </summary>
		[DispId(4)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string CtlProductName
		{
			// The exception carries the wrapper's name, CtlProductName, and not the control's
			// ProductName, so the error text matches the member the caller actually used.
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("CtlProductName", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ProductName;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("CtlProductName", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.ProductName = value;
			}
		}// CtlProductName

		/// <summary>
		/// Settable like the other string properties. The wrapper passes on any assignment and
		/// leaves it to the control to accept or refuse it.
		/// </summary>
		[DispId(5)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string VersionInfo
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("VersionInfo", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.VersionInfo;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("VersionInfo", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.VersionInfo = value;
			}
		}// VersionInfo

		/// <summary>
		/// Read-only because only a getter is declared, so assigning to it through the wrapper does
		/// not compile.
		/// </summary>
		[DispId(14)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string DefaultSourceName
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("DefaultSourceName", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.DefaultSourceName;
			}
		}// DefaultSourceName

		/// <summary>
		/// A separate member from DefaultSourceName. Both are read live on every access, so a read
		/// after SelectSource or SelectSourceByIndex returns whatever the control reports at that
		/// moment.
		/// </summary>
		[DispId(15)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string CurrentSourceName
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("CurrentSourceName", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CurrentSourceName;
			}
		}// CurrentSourceName

		/// <summary>
		/// Returned as a short. SelectSourceByIndex and get_SourceNameItems also take a short
		/// index, so a loop over sources driven by this count needs no cast.
		/// </summary>
		[DispId(16)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short SourceCount
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("SourceCount", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.SourceCount;
			}
		}// SourceCount

		/// <summary>
		/// Passed through as a float with no rounding. The X and Y resolutions are separate
		/// members, so reading both makes two separate calls into the control.
		/// </summary>
		[DispId(20)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual float ImageXResolution
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("ImageXResolution", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ImageXResolution;
			}
		}// ImageXResolution

		[DispId(21)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual float ImageYResolution
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("ImageYResolution", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ImageYResolution;
			}
		}// ImageYResolution

		/// <summary>
		/// ImageWidth and ImageLength are ints read separately. Each read asks the control again,
		/// and the wrapper keeps no pair of values.
		/// </summary>
		[DispId(22)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int ImageWidth
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("ImageWidth", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ImageWidth;
			}
		}// ImageWidth

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(23)]
		public virtual int ImageLength
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("ImageLength", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ImageLength;
			}
		}// ImageLength

		/// <summary>
		/// Read-only, unlike BitDepth (DispId 108), which can be set. The wrapper treats the two as
		/// unrelated members and never copies one into the other.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(26)]
		public virtual short ImageBitsPerPixel
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("ImageBitsPerPixel", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ImageBitsPerPixel;
			}
		}// ImageBitsPerPixel

		/// <summary>
		/// Returns the control's enum type. This is a different member from PixelType (DispId 109),
		/// which is a settable short, so one cannot be assigned to the other without a cast.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(28)]
		public virtual DYNAMICTWAINCTRLLib.enumTW_PIXEL_TYPE ImagePixelType
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("ImagePixelType", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ImagePixelType;
			}
		}// ImagePixelType

		/// <summary>
		/// The four frame edges are read-only here. To change them, use SetImageLayout, which takes
		/// all four edges in one call. GetImageLayout returns all four at once through out
		/// parameters.
		/// </summary>
		[DispId(30)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual float ImageLayoutFrameLeft
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("ImageLayoutFrameLeft", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ImageLayoutFrameLeft;
			}
		}// ImageLayoutFrameLeft

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(31)]
		public virtual float ImageLayoutFrameRight
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("ImageLayoutFrameRight", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ImageLayoutFrameRight;
			}
		}// ImageLayoutFrameRight

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(32)]
		public virtual float ImageLayoutFrameTop
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("ImageLayoutFrameTop", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ImageLayoutFrameTop;
			}
		}// ImageLayoutFrameTop

		[DispId(33)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual float ImageLayoutFrameBottom
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("ImageLayoutFrameBottom", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ImageLayoutFrameBottom;
			}
		}// ImageLayoutFrameBottom

		/// <summary>
		/// The document, page and frame numbers are read-only ints, each fetched by its own call.
		/// Reading all three therefore makes three round trips, not one combined read.
		/// </summary>
		[DispId(34)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int ImageLayoutDocumentNumber
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("ImageLayoutDocumentNumber", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ImageLayoutDocumentNumber;
			}
		}// ImageLayoutDocumentNumber

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(35)]
		public virtual int ImageLayoutPageNumber
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("ImageLayoutPageNumber", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ImageLayoutPageNumber;
			}
		}// ImageLayoutPageNumber

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(36)]
		public virtual int ImageLayoutFrameNumber
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("ImageLayoutFrameNumber", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ImageLayoutFrameNumber;
			}
		}// ImageLayoutFrameNumber

		/// <summary>
		/// Each assignment goes to the control at once, in the order the caller makes it. The
		/// wrapper keeps no copy to apply later, so what the control holds is what was last
		/// assigned.
		/// </summary>
		[DispId(38)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual DYNAMICTWAINCTRLLib.enumTW_CAP Capability
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("Capability", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Capability;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("Capability", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Capability = value;
			}
		}// Capability

		/// <summary>
		/// C# lets a cast integer outside the enum's declared members be stored in an enum value.
		/// The wrapper does not check the value, so any such value reaches the control as it is.
		/// </summary>
		[DispId(44)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual DYNAMICTWAINCTRLLib.enumTW_CAPTYPE CapType
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("CapType", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapType;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("CapType", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.CapType = value;
			}
		}// CapType

		/// <summary>
		/// CapMinValue, CapMaxValue and CapStepSize are separate round trips. The wrapper passes
		/// each one on by itself and does not compare any of them with the others.
		/// </summary>
		[DispId(45)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual double CapMinValue
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("CapMinValue", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapMinValue;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("CapMinValue", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.CapMinValue = value;
			}
		}// CapMinValue

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(46)]
		public virtual double CapMaxValue
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("CapMaxValue", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapMaxValue;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("CapMaxValue", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.CapMaxValue = value;
			}
		}// CapMaxValue

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(47)]
		public virtual double CapStepSize
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("CapStepSize", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapStepSize;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("CapStepSize", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.CapStepSize = value;
			}
		}// CapStepSize

		/// <summary>
		/// Read-only, unlike CapCurrentValue just below, which also has a setter. CapDefaultIndex
		/// below follows the same split against CapCurrentIndex.
		/// </summary>
		[DispId(48)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual double CapDefaultValue
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("CapDefaultValue", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapDefaultValue;
			}
		}// CapDefaultValue

		[DispId(49)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual double CapCurrentValue
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("CapCurrentValue", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapCurrentValue;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("CapCurrentValue", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.CapCurrentValue = value;
			}
		}// CapCurrentValue

		/// <summary>
		/// The index properties here are ints, the same type as the index of get_CapItems and
		/// set_CapItems. Source and frame indexes elsewhere in the class are shorts, so mixing them
		/// needs a narrowing cast.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(50)]
		public virtual int CapCurrentIndex
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("CapCurrentIndex", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapCurrentIndex;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("CapCurrentIndex", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.CapCurrentIndex = value;
			}
		}// CapCurrentIndex

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(51)]
		public virtual int CapDefaultIndex
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("CapDefaultIndex", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapDefaultIndex;
			}
		}// CapDefaultIndex

		/// <summary>
		/// A settable int that is forwarded directly. The wrapper does not link it to the indexes
		/// passed to get_CapItems or set_CapItems.
		/// </summary>
		[DispId(54)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int CapNumItems
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("CapNumItems", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapNumItems;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("CapNumItems", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.CapNumItems = value;
			}
		}// CapNumItems

		/// <summary>
		/// CapValue and CapValueString are separate members of the control, and the wrapper
		/// converts nothing between the numeric and the string form.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(55)]
		public virtual double CapValue
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("CapValue", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapValue;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("CapValue", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.CapValue = value;
			}
		}// CapValue

		[DispId(56)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string CapValueString
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("CapValueString", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapValueString;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("CapValueString", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.CapValueString = value;
			}
		}// CapValueString

		/// <summary>
		/// Read-only and fetched live. The methods in this class report only a bool and keep no
		/// error state of their own, so details of a failure come only from the control, through
		/// this property and ErrorString.
		/// </summary>
		[DispId(62)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual DYNAMICTWAINCTRLLib.enumERROR_CODE ErrorCode
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("ErrorCode", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ErrorCode;
			}
		}// ErrorCode

		[DispId(63)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string ErrorString
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("ErrorString", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ErrorString;
			}
		}// ErrorString

		/// <summary>
		/// A settable enum that is forwarded at once. SetFileXferInfo takes its own file name and
		/// format arguments, separately from this property.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(68)]
		public virtual DYNAMICTWAINCTRLLib.enumTW_TRANSFERMODE TransferMode
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("TransferMode", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.TransferMode;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("TransferMode", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.TransferMode = value;
			}
		}// TransferMode

		/// <summary>
		/// Read-only short. Each read asks the control again, so two reads during a transfer can
		/// return different values.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(70)]
		public virtual short PendingXfers
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("PendingXfers", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.PendingXfers;
			}
		}// PendingXfers

		/// <summary>
		/// A settable short with no range limit on this side. Any short value reaches the control,
		/// which alone decides whether to accept it.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(83)]
		public virtual short JPEGQuality
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("JPEGQuality", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.JPEGQuality;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("JPEGQuality", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.JPEGQuality = value;
			}
		}// JPEGQuality

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(95)]
		public virtual bool IfDisableSourceAfterAcquire
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfDisableSourceAfterAcquire", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.IfDisableSourceAfterAcquire;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfDisableSourceAfterAcquire", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.IfDisableSourceAfterAcquire = value;
			}
		}// IfDisableSourceAfterAcquire

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(96)]
		public virtual bool IfDuplexEnabled
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfDuplexEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.IfDuplexEnabled;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfDuplexEnabled", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.IfDuplexEnabled = value;
			}
		}// IfDuplexEnabled

		/// <summary>
		/// IfFeederEnabled can be set, while IfFeederLoaded below is read-only. Both are bools read
		/// live from the control.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(97)]
		public virtual bool IfFeederEnabled
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfFeederEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.IfFeederEnabled;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfFeederEnabled", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.IfFeederEnabled = value;
			}
		}// IfFeederEnabled

		[DispId(98)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool IfFeederLoaded
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfFeederLoaded", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.IfFeederLoaded;
			}
		}// IfFeederLoaded

		/// <summary>
		/// Brightness and Contrast are floats that are forwarded without clamping. Any value the
		/// caller assigns, including a negative one, is sent as it is.
		/// </summary>
		[DispId(100)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual float Brightness
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("Brightness", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Brightness;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("Brightness", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Brightness = value;
			}
		}// Brightness

		[DispId(103)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual float Contrast
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("Contrast", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Contrast;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("Contrast", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Contrast = value;
			}
		}// Contrast

		/// <summary>
		/// Read-only int returned exactly as the control supplies it. The wrapper gives no meaning
		/// to particular values.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(105)]
		public virtual int DataSourceStatus
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("DataSourceStatus", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.DataSourceStatus;
			}
		}// DataSourceStatus

		/// <summary>
		/// A read-only int, separate from the bool IfDuplexEnabled, which can be set. Assigning
		/// IfDuplexEnabled does not touch this member on the wrapper's side.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(106)]
		public virtual int Duplex
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("Duplex", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Duplex;
			}
		}// Duplex

		[DispId(107)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool IfPaperDetectable
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfPaperDetectable", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.IfPaperDetectable;
			}
		}// IfPaperDetectable

		/// <summary>
		/// A settable short that is forwarded as it is. It is a different member from the read-only
		/// ImageBitsPerPixel.
		/// </summary>
		[DispId(108)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short BitDepth
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("BitDepth", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.BitDepth;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("BitDepth", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.BitDepth = value;
			}
		}// BitDepth

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(109)]
		public virtual short PixelType
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("PixelType", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.PixelType;

			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("PixelType", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.PixelType = value;
			}
		}// PixelType

		/// <summary>
		/// Unit is a short that is passed straight through. Nothing in this wrapper rescales the
		/// float layout, frame or resolution values when Unit changes.
		/// </summary>
		[DispId(110)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short Unit
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("Unit", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Unit;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("Unit", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Unit = value;
			}
		}// Unit

		[DispId(111)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short PixelFlavor
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("PixelFlavor", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.PixelFlavor;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("PixelFlavor", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.PixelFlavor = value;
			}
		}// PixelFlavor

		[DispId(112)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool IfAutoScan
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfAutoScan", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.IfAutoScan;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfAutoScan", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.IfAutoScan = value;
			}
		}// IfAutoScan

		/// <summary>
		/// IfDeviceOnline and IfUIControllable below are read-only bools that are fetched fresh on
		/// each access.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(113)]
		public virtual bool IfDeviceOnline
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfDeviceOnline", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.IfDeviceOnline;
			}
		}// IfDeviceOnline

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(114)]
		public virtual bool IfUIControllable
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfUIControllable", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.IfUIControllable;
			}
		}// IfUIControllable

		[DispId(117)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short PageSize
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("PageSize", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.PageSize;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("PageSize", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.PageSize = value;
			}
		}// PageSize

		/// <summary>
		/// A settable float, distinct from the read-only ImageXResolution and ImageYResolution.
		/// Writing this member writes nothing else on the wrapper's side.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(118)]
		public virtual float Resolution
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("Resolution", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Resolution;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("Resolution", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Resolution = value;
			}
		}// Resolution

		[DispId(119)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool IfShowIndicator
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfShowIndicator", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.IfShowIndicator;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfShowIndicator", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.IfShowIndicator = value;
			}
		}// IfShowIndicator

		/// <summary>
		/// IfShowUI and IfModalUI are independent settable bools. The wrapper does not check one
		/// against the other and sends each assignment at once.
		/// </summary>
		[DispId(121)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool IfShowUI
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfShowUI", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.IfShowUI;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfShowUI", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.IfShowUI = value;
			}
		}// IfShowUI

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(122)]
		public virtual bool IfModalUI
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfModalUI", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.IfModalUI;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfModalUI", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.IfModalUI = value;
			}
		}// IfModalUI

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(124)]
		public virtual bool IfTiffMultiPage
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfTiffMultiPage", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.IfTiffMultiPage;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfTiffMultiPage", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.IfTiffMultiPage = value;
			}
		}// IfTiffMultiPage

		[DispId(125)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool IfAutoBright
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfAutoBright", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.IfAutoBright;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfAutoBright", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.IfAutoBright = value;
			}
		}// IfAutoBright

		[DispId(126)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool IfAutoFeed
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfAutoFeed", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.IfAutoFeed;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfAutoFeed", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.IfAutoFeed = value;
			}
		}// IfAutoFeed

		/// <summary>
		/// Like every other setter, this only passes the bool on. Whatever the control does with
		/// it, the wrapper still throws its own InvalidActiveXStateException when ocx is null.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(127)]
		public virtual bool IfThrowException
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfThrowException", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.IfThrowException;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("IfThrowException", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.IfThrowException = value;
			}
		}// IfThrowException

		/// <summary>
		/// A settable short. Because it is a short, values above 32767 cannot be expressed through
		/// this wrapper.
		/// </summary>
		[DispId(128)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short XferCount
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("XferCount", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.XferCount;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("XferCount", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.XferCount = value;
			}
		}// XferCount

		/// <summary>
		/// Returned as an int exactly as the control supplies it. The wrapper does nothing else
		/// with the value.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(142)]
		public virtual int hDIB
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("hDIB", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.hDIB;
			}
		}// hDIB

		/// <summary>
		/// The control returns a COM IPictureDisp. The getter converts it into a
		/// System.Drawing.Image on every read.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(143)]
		[ComAliasName("stdole.IPictureDisp")]
		public virtual System.Drawing.Image Picture
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("Picture", AxHost.ActiveXInvokeKind.PropertyGet);
				// Each read performs a fresh conversion from the COM picture.
				return (System.Drawing.Image) AxHost.GetPictureFromIPicture(ocx.Picture);
			}
		}// Picture

		/// <summary>
		/// IfTiffMultiPage and this setting are both plain forwards. SaveAsTIFF receives only a
		/// file name, so any TIFF options must already be set on the control before it is called.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(144)]
		public virtual DYNAMICTWAINCTRLLib.enumTIFFCompressionType TIFFCompressionType
		{
			get 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("TIFFCompressionType", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.TIFFCompressionType;
			}
			set 
			{
				if (ocx == null) 
					throw new AxHost.InvalidActiveXStateException("TIFFCompressionType", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.TIFFCompressionType = value;
			}
		}// TIFFCompressionType

		/// <summary>
		/// These events only fire if CreateSink (off Windows, CreateHandle) managed to connect the
		/// event sink. Because CreateSink swallows its failures, a failed connection means the
		/// handlers simply never run, with no error.
		/// </summary>
		public event EventHandler OnPostTransfer;
		/// <summary>
		/// Each public event has a matching internal Raise method and a matching subscription in
		/// CreateHandle. Adding, removing or renaming an event means changing all three together.
		/// </summary>
		public event EventHandler OnPreTransfer;
		public event EventHandler OnPreAllTransfers;
		public event EventHandler OnPostAllTransfers;
		public event EventHandler OnTransferError;
		public event EventHandler OnTransferCancelled;
		/// <summary>
		/// The file name is passed unchanged, including null or an empty string. The bool result
		/// comes straight from the control, and a false result raises no exception here.
		/// </summary>
		public virtual bool SaveAsPNG(string fileName)
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("SaveAsPNG", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.SaveAsPNG(fileName);
			return retVal;
		}

		/// <summary>
		/// This follows the same pattern as SaveAsPNG. Methods report
		/// ActiveXInvokeKind.MethodInvoke in their exception, while properties report PropertyGet
		/// or PropertySet.
		/// </summary>
		public virtual bool SaveAsBMP(string fileName)
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("SaveAsBMP", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.SaveAsBMP(fileName);
			return retVal;
		}

		public virtual bool SaveAsJPEG(string fileName)
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("SaveAsJPEG", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.SaveAsJPEG(fileName);
			return retVal;
		}

		public virtual bool SaveAsTIFF(string fileName)
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("SaveAsTIFF", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.SaveAsTIFF(fileName);
			return retVal;
		}

		/// <summary>
		/// This goes through the COM interface only. No Windows Forms Clipboard API is called here,
		/// so all clipboard access happens inside the control.
		/// </summary>
		public virtual bool CopyToClipboard()
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("CopyToClipboard", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.CopyToClipboard();
			return retVal;
		}

		/// <summary>
		/// The same pattern as CopyToClipboard. The bool result is the control's own and is
		/// returned unchanged.
		/// </summary>
		public virtual bool CutToClipboard()
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("CutToClipboard", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.CutToClipboard();
			return retVal;
		}

		/// <summary>
		/// The four out values come straight from the control. The bool result reports whether the
		/// call succeeded.
		/// </summary>
		public virtual bool GetImageLayout(out float pLeft, out float pTop, out float pRight, out float pBottom)
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("GetImageLayout", AxHost.ActiveXInvokeKind.MethodInvoke);
			// The out parameters are handed straight to the interface call, so after it returns
			// they hold whatever the control wrote, whatever the bool result is.
			bool retVal =  ocx.GetImageLayout(out pLeft, out pTop, out pRight, out pBottom);
			return retVal;
		}

		/// <summary>
		/// The edges come in left, top, right, bottom order, the same order GetImageLayout and
		/// CapSetFrame use. Swapping arguments of the same float type compiles without complaint.
		/// </summary>
		public virtual bool SetImageLayout(float left, float top, float right, float bottom)
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("SetImageLayout", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.SetImageLayout(left, top, right, bottom);
			return retVal;
		}

		public virtual bool ResetImageLayout()
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("ResetImageLayout", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.ResetImageLayout();
			return retVal;
		}

		/// <summary>
		/// Uses the same four out parameters in the same order as GetImageLayout, but forwards to a
		/// different member of the control.
		/// </summary>
		public virtual bool GetDefaultImageLayout(out float pLeft, out float pTop, out float pRight, out float pBottom)
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("GetDefaultImageLayout", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.GetDefaultImageLayout(out pLeft, out pTop, out pRight, out pBottom);
			return retVal;
		}

		/// <summary>
		/// A short index selects the frame. Reading one frame's four edges takes four separate
		/// calls, one to each of the getters here, and each is its own round trip into the control.
		/// </summary>
		public virtual float CapGetFrameLeft(short index)
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("CapGetFrameLeft", AxHost.ActiveXInvokeKind.MethodInvoke);
			float retVal =  ocx.CapGetFrameLeft(index);
			return retVal;
		}

		public virtual float CapGetFrameRight(short index)
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("CapGetFrameRight", AxHost.ActiveXInvokeKind.MethodInvoke);
			float retVal =  ocx.CapGetFrameRight(index);
			return retVal;
		}

		public virtual float CapGetFrameTop(short index)
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("CapGetFrameTop", AxHost.ActiveXInvokeKind.MethodInvoke);
			float retVal =  ocx.CapGetFrameTop(index);
			return retVal;
		}

		public virtual float CapGetFrameBottom(short index)
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("CapGetFrameBottom", AxHost.ActiveXInvokeKind.MethodInvoke);
			float retVal =  ocx.CapGetFrameBottom(index);
			return retVal;
		}

		/// <summary>
		/// Sets all four edges of the indexed frame in one call, in the same order as
		/// SetImageLayout.
		/// </summary>
		public virtual bool CapSetFrame(short index, float left, float top, float right, float bottom)
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("CapSetFrame", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.CapSetFrame(index, left, top, right, bottom);
			return retVal;
		}

		/// <summary>
		/// The file name and the format are forwarded together. The wrapper checks neither of them,
		/// and success is reported only by the returned bool.
		/// </summary>
		public virtual bool SetFileXferInfo(string fileName, DYNAMICTWAINCTRLLib.enumTW_FILEFORMAT fileFormat)
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("SetFileXferInfo", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.SetFileXferInfo(fileName, fileFormat);
			return retVal;
		}

		/// <summary>
		/// Exposes an indexed COM property as a get_ method, since C# cannot declare such a
		/// property directly. The get_/set_ pairs below follow the same pattern.
		/// </summary>
		public virtual string get_CapDescription(short capName, short capValue)
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("get_CapDescription", AxHost.ActiveXInvokeKind.MethodInvoke);
			string retVal =  ocx.get_CapDescription(capName, capValue);
			return retVal;
		}

		public virtual bool RewindPage()
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("RewindPage", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.RewindPage();
			return retVal;
		}

		public virtual bool FeedPage()
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("FeedPage", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.FeedPage();
			return retVal;
		}

		/// <summary>
		/// Only the control's bool is returned. Progress and results are reported through the
		/// transfer events, if the sink is connected, and not through this return value.
		/// </summary>
		public virtual bool AcquireImage()
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("AcquireImage", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.AcquireImage();
			return retVal;
		}

		/// <summary>
		/// The wrapper imposes no order among OpenSourceManager, OpenSource, EnableSource and the
		/// methods that close or disable them. Each forwards on its own, so any required order is
		/// enforced only by the control.
		/// </summary>
		public virtual bool OpenSourceManager()
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("OpenSourceManager", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.OpenSourceManager();
			return retVal;
		}

		public virtual bool CloseSourceManager()
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("CloseSourceManager", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.CloseSourceManager();
			return retVal;
		}

		public virtual bool EnableSource()
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("EnableSource", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.EnableSource();
			return retVal;
		}

		public virtual bool DisableSource()
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("DisableSource", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.DisableSource();
			return retVal;
		}

		public virtual bool CancelAllPendingTransfers()
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("CancelAllPendingTransfers", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.CancelAllPendingTransfers();
			return retVal;
		}

		/// <summary>
		/// SelectSource takes no arguments, while SelectSourceByIndex takes a short. Both return
		/// only the control's bool.
		/// </summary>
		public virtual bool SelectSource()
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("SelectSource", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.SelectSource();
			return retVal;
		}

		public virtual bool SelectSourceByIndex(short index)
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("SelectSourceByIndex", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.SelectSourceByIndex(index);
			return retVal;
		}

		/// <summary>
		/// The short index is forwarded unchanged. What happens for a negative index or one at or
		/// above SourceCount is up to the control.
		/// </summary>
		public virtual string get_SourceNameItems(short index)
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("get_SourceNameItems", AxHost.ActiveXInvokeKind.MethodInvoke);
			string retVal =  ocx.get_SourceNameItems(index);
			return retVal;
		}

		public virtual bool OpenSource()
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("OpenSource", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.OpenSource();
			return retVal;
		}

		public virtual bool CloseSource()
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("CloseSource", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.CloseSource();
			return retVal;
		}

		/// <summary>
		/// The enum argument is forwarded as it is. As with other enums here, an undeclared cast
		/// value is also sent unchanged.
		/// </summary>
		public virtual bool CapIfSupported(DYNAMICTWAINCTRLLib.enumTW_MESSAGETYPE messageType)
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("CapIfSupported", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.CapIfSupported(messageType);
			return retVal;
		}

		/// <summary>
		/// Takes no arguments, so any input it relies on must already be held by the control. The
		/// same holds for CapGetDefault, CapGet, CapSet and CapReset below.
		/// </summary>
		public virtual bool CapGetCurrent()
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("CapGetCurrent", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.CapGetCurrent();
			return retVal;
		}

		public virtual bool CapGetDefault()
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("CapGetDefault", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.CapGetDefault();
			return retVal;
		}

		public virtual bool CapGet()
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("CapGet", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.CapGet();
			return retVal;
		}

		public virtual bool CapSet()
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("CapSet", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.CapSet();
			return retVal;
		}

		public virtual bool CapReset()
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("CapReset", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool retVal =  ocx.CapReset();
			return retVal;
		}

		public virtual double get_CapItems(int index)
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("get_CapItems", AxHost.ActiveXInvokeKind.MethodInvoke);
			double retVal =  ocx.get_CapItems(index);
			return retVal;
		}

		/// <summary>
		/// Returns void, so unlike most methods in this class no success flag comes back. Failures
		/// can only surface as exceptions or through the control's error properties.
		/// </summary>
		public virtual void set_CapItems(int index, double pVal)
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("set_CapItems", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_CapItems(index, pVal);
		}

		public virtual string get_CapItemsString(int index)
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("get_CapItemsString", AxHost.ActiveXInvokeKind.MethodInvoke);
			string retVal =  ocx.get_CapItemsString(index);
			return retVal;
		}

		/// <summary>
		/// String counterpart of set_CapItems. The index is an int and the value is passed on
		/// without any null check.
		/// </summary>
		public virtual void set_CapItemsString(int index, string pVal)
		{
			if (ocx == null) 
				throw new AxHost.InvalidActiveXStateException("set_CapItemsString", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_CapItemsString(index, pVal);
		}

		/// <summary>
		/// Off Windows, AxHost can host no ActiveX control: no window is made, and the control's
		/// object is created from the class that the application settings name under its CLSID,
		/// as the registry does on Windows. Its events reach the multicaster directly.
		/// </summary>
		protected override void CreateHandle()
		{
			// On Windows, the base class creates the window and AxHost's own creation of the
			// ActiveX object. The return stops the off-Windows path below from running as well.
			if (Environment.OSVersion.Platform == PlatformID.Win32NT)
			{
				base.CreateHandle();
				return;
			}
			// A second call keeps the existing object, so recreating the handle off Windows
			// neither creates another instance nor subscribes the events twice.
			if (ocx != null)
				return;
			// The AppSettings value under the CLSID key must be a type name that Type.GetType can
			// resolve. With throwOnError true, an unknown name throws, and a missing key passes
			// null, which also throws. Activator.CreateInstance also needs a public parameterless
			// constructor.
			object control = Activator.CreateInstance(Type.GetType(System.Configuration.ConfigurationManager.AppSettings["{6198b9a6-1849-4a45-8c7b-a7f4d2c27c51}"], true));
			// A remoting RealProxy is swapped for its transparent proxy, because the interface
			// casts below must act on the object that presents the proxied type.
			if (control is System.Runtime.Remoting.Proxies.RealProxy)
				control = ((System.Runtime.Remoting.Proxies.RealProxy)control).GetTransparentProxy();
			// An object that does not implement IDynamicTwain throws InvalidCastException here.
			// Unlike in AttachInterfaces, no catch absorbs it.
			ocx = (DYNAMICTWAINCTRLLib.IDynamicTwain) control;
			// Created before the subscriptions so that each handler below has a target. This path
			// does not go through base.CreateHandle, so the multicaster is made here.
			eventMulticaster = new AxDynamicTwainEventMulticaster(this);
			// The same object must also implement the events interface. If it does not, this cast
			// throws after ocx has already been assigned.
			DYNAMICTWAINCTRLLib._IDynamicTwainEvents_Event events = (DYNAMICTWAINCTRLLib._IDynamicTwainEvents_Event) control;
			// Each of the six control events is wired to the multicaster method of the same name.
			// cookie is not set on this path, so these subscriptions are the only link.
			events.OnPostTransfer += eventMulticaster.OnPostTransfer;
			events.OnPreTransfer += eventMulticaster.OnPreTransfer;
			events.OnPreAllTransfers += eventMulticaster.OnPreAllTransfers;
			events.OnPostAllTransfers += eventMulticaster.OnPostAllTransfers;
			events.OnTransferError += eventMulticaster.OnTransferError;
			events.OnTransferCancelled += eventMulticaster.OnTransferCancelled;
		}// CreateHandle

		/// <summary>
		/// Connects the COM event interface to a multicaster that forwards the control's events to
		/// the Raise methods below. All exceptions are swallowed here. If the connection fails,
		/// cookie stays null and the events stay silent.
		/// </summary>
		protected override void CreateSink() 
		{
			try 
			{
				// A new multicaster is built on each call and given this wrapper. On Windows this
				// is where the field receives its value.
				eventMulticaster = new AxDynamicTwainEventMulticaster(this);
				// The sink must implement _IDynamicTwainEvents. Registering it against any other
				// interface type would fail the connection, and that failure is discarded by the
				// catch.
				cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(DYNAMICTWAINCTRLLib._IDynamicTwainEvents));
			}
			catch(Exception)
			{
			}
		}// CreateSink

		/// <summary>
		/// Disconnects the event sink. If CreateSink failed, cookie is null and the resulting
		/// exception is swallowed, so teardown still completes.
		/// </summary>
		protected override void DetachSink()
		{
			try 
			{
				// cookie is not cleared afterwards, so the field still holds the disconnected
				// cookie until CreateSink assigns a new one.
				cookie.Disconnect();
			}
			catch(Exception)
			{
			}
		}// DetachSink

		/// <summary>
		/// Obtains the control's interface. If the object does not implement IDynamicTwain, the
		/// cast throws and the exception is swallowed, so ocx stays null and every member then
		/// throws InvalidActiveXStateException.
		/// </summary>
		protected override void AttachInterfaces() 
		{
			try 
			{
				// GetOcx returns the object AxHost created from the CLSID. The cast succeeds only
				// if that object implements IDynamicTwain.
				ocx = (DYNAMICTWAINCTRLLib.IDynamicTwain) this.GetOcx();
			}
			catch(Exception)
			{
			}
		}// AttachInterfaces

		/// <summary>
		/// Runs only the handlers attached to this wrapper. When nothing is subscribed it does
		/// nothing. The sender and arguments are passed on exactly as received. The other Raise
		/// methods behave the same way.
		/// </summary>
		internal void RaiseOnOnPostTransfer(object sender, EventArgs e)
		{
			// Handlers run on the calling thread in the order they were added. An exception thrown
			// by one handler stops the rest and propagates to the caller of this method.
			if (OnPostTransfer != null)
				OnPostTransfer(sender, e);
		}// RaiseOnOnPostTransfer

		/// <summary>
		/// Same pattern for OnPreTransfer. The sender is whatever the caller passes and does not
		/// have to be this wrapper.
		/// </summary>
		internal void RaiseOnOnPreTransfer(object sender, EventArgs e)
		{
			if (OnPreTransfer != null)
				OnPreTransfer(sender, e);
		}// RaiseOnOnPreTransfer

		/// <summary>
		/// Same pattern for OnPreAllTransfers, with the arguments passed on unchanged.
		/// </summary>
		internal void RaiseOnOnPreAllTransfers(object sender, EventArgs e)
		{
			if (OnPreAllTransfers != null)
				OnPreAllTransfers(sender, e);
		}// RaiseOnOnPreAllTransfers

		/// <summary>
		/// Same pattern for OnPostAllTransfers, with the arguments passed on unchanged.
		/// </summary>
		internal void RaiseOnOnPostAllTransfers(object sender, EventArgs e)
		{
			if (OnPostAllTransfers != null)
				OnPostAllTransfers(sender, e);
		}// RaiseOnOnPostAllTransfers

		/// <summary>
		/// Same pattern for OnTransferError. Any error detail must be read from ErrorCode or
		/// ErrorString, because only the given EventArgs are passed on.
		/// </summary>
		internal void RaiseOnOnTransferError(object sender, EventArgs e)
		{
			if (OnTransferError != null)
				OnTransferError(sender, e);
		}// RaiseOnOnTransferError

		/// <summary>
		/// Same pattern for OnTransferCancelled, with the arguments passed on unchanged.
		/// </summary>
		internal void RaiseOnOnTransferCancelled(object sender, EventArgs e)
		{
			if (OnTransferCancelled != null)
				OnTransferCancelled(sender, e);
		}// RaiseOnOnTransferCancelled

	}// AxDynamicTwain

}// AxDYNAMICTWAINCTRLLib
