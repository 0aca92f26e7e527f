/*
 * Declares the .NET view of two COM convert objects and the integer enumerations that go with
 * them. Every method is extern with MethodImplOptions.InternalCall and has no managed body. The
 * runtime forwards each call through the implemented COM interfaces to the object created from the
 * class GUID. On the way, strings are marshaled as BSTRs and object arguments or results as
 * IUnknown or IDispatch pointers. ltmmConvertClass alone declares SetNotifyWindow, which takes a
 * window handle and a message number, while ltmmConvertCtrlClass instead declares a COM event
 * source. The enums hold plain codes and bit masks, but the methods take int parameters, so enum
 * values must be cast.
 */
namespace LTMMLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport with this GUID makes constructing ltmmConvertClass create the COM class registered
    /// under that CLSID, and FCanCreate marks it as creatable. ClassInterfaceType.None means no
    /// class interface is generated, so calls are routed through IltmmConvert, ltmmConvert and
    /// IltmmObjectWrapper rather than through the order of members declared here.
    /// </summary>
    [ComImport, Guid("0016101F-B1BA-11CE-ABC6-F5B2E79D9E3F"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class ltmmConvertClass : IltmmConvert, ltmmConvert, IltmmObjectWrapper
    {
        /// <summary>
        /// The DispId is the dispatch identifier used when this member is reached by late binding
        /// through IDispatch, and it has to equal the identifier the COM type library assigns. The
        /// numbers are not sequential and do not follow declaration order.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(7)]
        public virtual extern void StartConvert();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(29)]
        public virtual extern void EditGraph();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(10)]
        public virtual extern void SetNotifyWindow([In] int hWnd, [In] int Msg);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(25)]
        public virtual extern void ResetSource();
        /// <summary>
        /// The result arrives as an IUnknown wrapped by the runtime, so the caller must cast it to
        /// a specific COM interface, and that cast throws InvalidCastException if the object does
        /// not implement it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(28)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        public virtual extern object GetSubObject([In] int ObjType);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(11)]
        public virtual extern void StopConvert();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(26)]
        public virtual extern void ResetTarget();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
        public virtual extern bool HasDialog([In] int Dialog);
        /// <summary>
        /// FileName crosses as a BSTR, and Format, Quality, Flags and TimeOut are plain ints with
        /// no managed range checks, so any checking is left to the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(76)]
        public virtual extern void SaveStillBitmap([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Format, [In] int Quality, [In] int Flags, [In] int TimeOut);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(58)]
        public virtual extern double EstimateOutputSize([In] double Duration);
        /// <summary>
        /// Takes the same kind of ObjType argument as GetSubObject but marshals the result as an
        /// IDispatch pointer, which suits late-bound use such as C# dynamic.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(43)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object GetSubObjectDispatch([In] int ObjType);
        /// <summary>
        /// The stream goes out as a raw IUnknown pointer, so the COM object, not the marshaler,
        /// decides which stream interface it queries for.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(52)]
        public virtual extern void LoadSettingsFromStream([In, MarshalAs(UnmanagedType.IUnknown)] object sourcestream, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(51)]
        public virtual extern void SaveSettingsToFile([In, MarshalAs(UnmanagedType.BStr)] string TargetFile, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(72)]
        public virtual extern void SetVideoWindowPos([In] int Left, [In] int Top, [In] int Width, [In] int Height);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(59)]
        public virtual extern int EstimateOutputBitRate();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(53)]
        public virtual extern void LoadSettingsFromFile([In, MarshalAs(UnmanagedType.BStr)] string sourcefile, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(54)]
        public virtual extern bool CanSaveObjectSettings([In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(79)]
        public virtual extern void OpenLogFile([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(80)]
        public virtual extern void CloseLogFile();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(65)]
        public virtual extern void ToggleFullScreenMode();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        public virtual extern void ShowDialog([In] int Dialog, [In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(60)]
        public virtual extern void PauseConvert();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(61)]
        public virtual extern void RunConvert();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(50)]
        public virtual extern void SaveSettingsToStream([In, MarshalAs(UnmanagedType.IUnknown)] object TargetStream, [In] int Flags);
        /// <summary>
        /// GetWrappedObject and SetWrappedObject belong to IltmmObjectWrapper and carry no DispId
        /// here, unlike every other member of this class.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        public virtual extern object GetWrappedObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetWrappedObject([In, MarshalAs(UnmanagedType.IUnknown)] object pObject);
    }

    /// <summary>
    /// ComSourceInterfaces names _IltmmConvertCtrlEvents as the outgoing event interface, and the
    /// double null ends the list of names. Together with _IltmmConvertCtrlEvents_Event this lets
    /// .NET code attach handlers with += while the runtime wires them up through COM connection
    /// points.
    /// </summary>
    [ComImport, Guid("00161020-B1BA-11CE-ABC6-F5B2E79D9E3F"), TypeLibType(TypeLibTypeFlags.FCanCreate), ComSourceInterfaces("LTMMLib._IltmmConvertCtrlEvents\0\0"), ClassInterface(ClassInterfaceType.None)]
    public class ltmmConvertCtrlClass : IltmmConvertCtrl, ltmmConvertCtrl, _IltmmConvertCtrlEvents_Event, IltmmObjectWrapper
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(7)]
        public virtual extern void StartConvert();
        /// <summary>
        /// Several DispIds on this class are one lower than on ltmmConvertClass, such as EditGraph
        /// 28 against 29, StopConvert 10 against 11 and GetSubObjectDispatch 42 against 43.
        /// Identifiers therefore cannot be copied between the two classes.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(28)]
        public virtual extern void EditGraph();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(24)]
        public virtual extern void ResetSource();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(27)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        public virtual extern object GetSubObject([In] int ObjType);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(10)]
        public virtual extern void StopConvert();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(25)]
        public virtual extern void ResetTarget();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
        public virtual extern bool HasDialog([In] int Dialog);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(76)]
        public virtual extern void SaveStillBitmap([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Format, [In] int Quality, [In] int Flags, [In] int TimeOut);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(58)]
        public virtual extern double EstimateOutputSize([In] double Duration);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(42)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object GetSubObjectDispatch([In] int ObjType);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(52)]
        public virtual extern void LoadSettingsFromStream([In, MarshalAs(UnmanagedType.IUnknown)] object sourcestream, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(51)]
        public virtual extern void SaveSettingsToFile([In, MarshalAs(UnmanagedType.BStr)] string TargetFile, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(72)]
        public virtual extern void SetVideoWindowPos([In] int Left, [In] int Top, [In] int Width, [In] int Height);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(59)]
        public virtual extern int EstimateOutputBitRate();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(53)]
        public virtual extern void LoadSettingsFromFile([In, MarshalAs(UnmanagedType.BStr)] string sourcefile, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(54)]
        public virtual extern bool CanSaveObjectSettings([In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(79)]
        public virtual extern void OpenLogFile([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(80)]
        public virtual extern void CloseLogFile();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(65)]
        public virtual extern void ToggleFullScreenMode();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        public virtual extern void ShowDialog([In] int Dialog, [In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(60)]
        public virtual extern void PauseConvert();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(61)]
        public virtual extern void RunConvert();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(50)]
        public virtual extern void SaveSettingsToStream([In, MarshalAs(UnmanagedType.IUnknown)] object TargetStream, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        public virtual extern object GetWrappedObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetWrappedObject([In, MarshalAs(UnmanagedType.IUnknown)] object pObject);
    }

    /// <summary>
    /// Codes 0 to 8 are consecutive, and the two selection entries sit at 256 and 0x200, bits above
    /// that range, so they never equal any of the low codes.
    /// </summary>
    public enum ltmmConvert_Dlg
    {
        ltmmConvert_Dlg_VideoCompressor = 0,
        ltmmConvert_Dlg_AudioCompressor = 1,
        ltmmConvert_Dlg_TargetFormat = 2,
        ltmmConvert_Dlg_AudioProcessors = 3,
        ltmmConvert_Dlg_VideoProcessors = 4,
        ltmmConvert_Dlg_Source = 5,
        ltmmConvert_Dlg_VideoDecompressor = 6,
        ltmmConvert_Dlg_AudioDecompressor = 7,
        ltmmConvert_Dlg_Splitter = 8,
        ltmmConvert_Dlg_SelAudioProcessor = 256,
        ltmmConvert_Dlg_SelVideoProcessor = 0x200
    }

    /// <summary>
    /// Four consecutive codes from 0, so default(ltmmConvert_InterleavingMode) is the None entry.
    /// </summary>
    public enum ltmmConvert_InterleavingMode
    {
        ltmmConvert_Interleave_None = 0,
        ltmmConvert_Interleave_Convert = 1,
        ltmmConvert_Interleave_Full = 2,
        ltmmConvert_Interleave_None_Buffered = 3
    }

    /// <summary>
    /// Six consecutive codes from 0, and Started is 0, so a zero value is a real code and not an
    /// empty one.
    /// </summary>
    public enum ltmmConvert_Notify
    {
        ltmmConvert_Notify_Started = 0,
        ltmmConvert_Notify_Complete = 1,
        ltmmConvert_Notify_ErrorAbort = 2,
        ltmmConvert_Notify_UserAbort = 3,
        ltmmConvert_Notify_Progress = 4,
        ltmmConvert_Notify_MediaEvent = 5
    }

    /// <summary>
    /// Codes 0 to 13 are consecutive, and the two selection entries reuse the same 256 and 0x200
    /// values as ltmmConvert_Dlg.
    /// </summary>
    public enum ltmmConvert_Object
    {
        ltmmConvert_Object_FilterGraph = 0,
        ltmmConvert_Object_SourceFilter = 1,
        ltmmConvert_Object_TargetFilter = 2,
        ltmmConvert_Object_VideoCompressor = 3,
        ltmmConvert_Object_AudioCompressor = 4,
        ltmmConvert_Object_VideoDecompressor = 5,
        ltmmConvert_Object_AudioDecompressor = 6,
        ltmmConvert_Object_Splitter = 7,
        ltmmConvert_Object_VideoCompressorOutputPin = 8,
        ltmmConvert_Object_AudioCompressorOutputPin = 9,
        ltmmConvert_Object_Sink = 10,
        ltmmConvert_Object_TargetAVMux = 11,
        ltmmConvert_Object_TargetVideoCompressor = 12,
        ltmmConvert_Object_TargetAudioCompressor = 13,
        ltmmConvert_Object_SelAudioProcessor = 256,
        ltmmConvert_Object_SelVideoProcessor = 0x200
    }

    /// <summary>
    /// Single-bit entries are grouped into nibble-wide masks, so a combined value can be tested
    /// group by group. For example, AudioProcessors | VideoCompressors is 0x21, and masking it with
    /// Processors leaves 1 while masking with Compressors leaves 0x20.
    /// </summary>
    public enum ltmmConvert_Settings
    {
        ltmmConvert_Settings_AudioProcessors = 1,
        ltmmConvert_Settings_VideoProcessors = 2,
        /// <summary>
        /// 15 is 0xF, covering AudioProcessors (1), VideoProcessors (2) and two bits, 4 and 8, that
        /// have no name here.
        /// </summary>
        ltmmConvert_Settings_Processors = 15,
        ltmmConvert_Settings_AudioCompressors = 0x10,
        ltmmConvert_Settings_VideoCompressors = 0x20,
        /// <summary>
        /// 240 is 0xF0, covering AudioCompressors (0x10) and VideoCompressors (0x20) plus two
        /// unnamed bits.
        /// </summary>
        ltmmConvert_Settings_Compressors = 240,
        ltmmConvert_Settings_AudioDevices = 0x100,
        ltmmConvert_Settings_VideoDevices = 0x200,
        ltmmConvert_Settings_MidiDevices = 0x400,
        /// <summary>
        /// 0xF00 covers the three device bits 0x100, 0x200 and 0x400 plus the unnamed 0x800.
        /// </summary>
        ltmmConvert_Settings_Devices = 0xf00,
        ltmmConvert_Settings_MiscControls = 0x1000,
        ltmmConvert_Settings_Controls = 0xf000,
        /// <summary>
        /// 0xFFFFFF covers the low 24 bits, so every group mask above fits inside it, but Rewind
        /// does not.
        /// </summary>
        ltmmConvert_Settings_All = 0xffffff,
        ltmmConvert_Settings_Rewind = 0x1000000,
        /// <summary>
        /// -16777216 is 0xFF000000 read as a signed int, the top 8 bits, and it is written negative
        /// because 0xFF000000 exceeds the int range of the enum. It contains Rewind: for example,
        /// All | Rewind is 0x1FFFFFF, masking that with this value leaves 0x1000000, and masking it
        /// with All leaves 0xFFFFFF.
        /// </summary>
        ltmmConvert_Settings_Flags = -16777216
    }

    /// <summary>
    /// Numbering differs from ltmmConvert_Target. Array is 3 here but 2 there, and Object is 4 here
    /// but 3 there, so casting a source code straight to a target code names a different kind.
    /// </summary>
    public enum ltmmConvert_Source
    {
        ltmmConvert_Source_None = 0,
        ltmmConvert_Source_File = 1,
        ltmmConvert_Source_HGlobal = 2,
        ltmmConvert_Source_Array = 3,
        ltmmConvert_Source_Object = 4,
        ltmmConvert_Source_Stream = 5
    }

    /// <summary>
    /// Four consecutive codes from 0, so a default-initialized field of this type reads as
    /// NotReady.
    /// </summary>
    public enum ltmmConvert_State
    {
        ltmmConvert_State_NotReady = 0,
        ltmmConvert_State_Stopped = 1,
        ltmmConvert_State_Running = 2,
        ltmmConvert_State_Paused = 3
    }

    /// <summary>
    /// Six consecutive codes from 0, so default(ltmmConvert_StillFormat) is the BMP entry.
    /// </summary>
    public enum ltmmConvert_StillFormat
    {
        ltmmConvert_StillFormat_BMP = 0,
        ltmmConvert_StillFormat_CMP = 1,
        ltmmConvert_StillFormat_JPEG444 = 2,
        ltmmConvert_StillFormat_JPEG422 = 3,
        ltmmConvert_StillFormat_JPEG411 = 4,
        ltmmConvert_StillFormat_PSPTHM = 5
    }

    /// <summary>
    /// Each entry is a single bit from 1 to 0x20, so values can be combined with | and tested with
    /// &amp;. For example, Audio | Video is 3, and 3 &amp; CC is 0. There is no zero entry and no
    /// [Flags] attribute, so ToString on 3 prints the number rather than the two names.
    /// </summary>
    public enum ltmmConvert_Stream
    {
        ltmmConvert_Stream_Audio = 1,
        ltmmConvert_Stream_Video = 2,
        ltmmConvert_Stream_CC = 4,
        ltmmConvert_Stream_Midi = 8,
        ltmmConvert_Stream_Other = 0x10,
        ltmmConvert_Stream_KLV = 0x20
    }

    public enum ltmmConvert_Target
    {
        ltmmConvert_Target_None = 0,
        ltmmConvert_Target_File = 1,
        ltmmConvert_Target_Array = 2,
        ltmmConvert_Target_Object = 3,
        ltmmConvert_Target_Device = 4,
        ltmmConvert_Target_Stream = 5
    }

    /// <summary>
    /// Codes run from 0 to 29 with no gaps, and mixing decimal and hex literals changes nothing.
    /// For example, MP3_LEAD at 0x10 is 16, right after MPEG2_PROGRAM at 15, and DVR at 0x1d is 29.
    /// </summary>
    public enum ltmmConvert_TargetFormat
    {
        ltmmConvert_TargetFormat_Avi = 0,
        ltmmConvert_TargetFormat_Asf = 1,
        ltmmConvert_TargetFormat_WAVE = 2,
        ltmmConvert_TargetFormat_MPEG1Audio = 3,
        ltmmConvert_TargetFormat_DICOM = 4,
        ltmmConvert_TargetFormat_dvsd = 5,
        ltmmConvert_TargetFormat_MP3 = 6,
        ltmmConvert_TargetFormat_dvsd_Avi = 7,
        ltmmConvert_TargetFormat_Asf_Compressor_Mux = 8,
        ltmmConvert_TargetFormat_Asf_Mux = 9,
        ltmmConvert_TargetFormat_Still_Image = 10,
        ltmmConvert_TargetFormat_Stream = 11,
        ltmmConvert_TargetFormat_OGG = 12,
        ltmmConvert_TargetFormat_dvsd_OGG = 13,
        ltmmConvert_TargetFormat_MPEG1System = 14,
        ltmmConvert_TargetFormat_MPEG2_PROGRAM = 15,
        ltmmConvert_TargetFormat_MP3_LEAD = 0x10,
        ltmmConvert_TargetFormat_DVD = 17,
        ltmmConvert_TargetFormat_NET = 0x12,
        ltmmConvert_TargetFormat_MPEG2_DICOM = 0x13,
        ltmmConvert_TargetFormat_ISO = 20,
        ltmmConvert_TargetFormat_MP3_LAME = 0x15,
        ltmmConvert_TargetFormat_MP3_DEFAULT = 0x16,
        ltmmConvert_TargetFormat_MPEG2_TRANSPORT = 23,
        ltmmConvert_TargetFormat_FLV = 24,
        ltmmConvert_TargetFormat_FLV_H263 = 0x19,
        ltmmConvert_TargetFormat_FLV_H264 = 0x1a,
        ltmmConvert_TargetFormat_DVR_PROGRAM = 0x1b,
        ltmmConvert_TargetFormat_DVR_TRANSPORT = 0x1c,
        ltmmConvert_TargetFormat_DVR = 0x1d
    }
}
