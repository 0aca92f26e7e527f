/*
 * Declares COM class wrappers and plain int enums for a native multimedia library. Each class is a
 * ComImport with a fixed CLSID. Constructing one with new makes the runtime create the native
 * object, and every call runs through one of the interfaces the class lists. Several classes also
 * implement IltmmObjectWrapper, which adds a GetWrappedObject/SetWrappedObject pair holding a raw
 * IUnknown. The collection classes follow one DispId pattern: Item is 2 and Find is 5. The enums
 * supply named int constants. The methods take plain int, so an enum value must be cast to int
 * before it is passed.
 */
namespace LTMMLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    /// <summary>
    /// COM class wrapper: the runtime creates the object from the Guid, and ClassInterface None
    /// exposes members only through the listed interfaces. The Guid must match the registered class
    /// exactly, or creation fails.
    /// </summary>
    [ComImport, 
    Guid("0016102F-B1BA-11CE-ABC6-F5B2E79D9E3F"), 
    ClassInterface(ClassInterfaceType.None)]
    public class ltmmRendererClass : 
        IltmmRenderer, ltmmRenderer, IltmmObjectWrapper
    {
        /// <summary>
        /// Every extern member here is InternalCall, so the runtime routes the call through the COM
        /// interface. Changing a signature or marshaling attribute breaks the binding to the native
        /// vtable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        public virtual extern object GetWrappedObject();
        /// <summary>
        /// The object passes as a raw IUnknown, so any COM object can be given. The caller must
        /// keep the interop reference alive as long as the wrapper uses it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetWrappedObject([In, MarshalAs(UnmanagedType.IUnknown)] object pObject);
    }

    /// <summary>
    /// Collection wrapper with Item, Find and Refresh. It does not list IltmmObjectWrapper, so it
    /// has no Get/SetWrappedObject pair, and it has no TypeLibType attribute, unlike the sample
    /// source and target classes below.
    /// </summary>
    [ComImport, 
    Guid("00161030-B1BA-11CE-ABC6-F5B2E79D9E3F"), 
    ClassInterface(ClassInterfaceType.None)]
    public class ltmmRenderersClass : 
        IltmmRenderers, ltmmRenderers
    {
        /// <summary>
        /// Item, Find and Refresh keep DispIds 2, 5 and 6. Late-bound callers dispatch by these
        /// numbers, so they must stay the same as the native type library.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(2)]
        public virtual extern ltmmRenderer Item([In] int Index);
        /// <summary>
        /// The Name string is marshaled as a BSTR. The runtime allocates a BSTR copy for the call
        /// and frees it afterwards, and a null string goes across as a null BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        public virtual extern int Find([In, MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// None of these methods uses PreserveSig, so a failing HRESULT from the native call
        /// surfaces as a managed exception rather than a return code.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        public virtual extern void Refresh();
    }

    /// <summary>
    /// TypeLibType 2 marks the class as creatable in the type library.
    /// </summary>
    [ComImport, 
    Guid("00161029-B1BA-11CE-ABC6-F5B2E79D9E3F"), 
    ClassInterface(ClassInterfaceType.None), TypeLibType(2)]
    public class ltmmSampleSourceClass : 
        IltmmSampleSource, ltmmSampleSource, IltmmObjectWrapper
    {
        /// <summary>
        /// The returned interface pointer is wrapped in a runtime callable wrapper. The native
        /// object stays referenced until that wrapper is released by garbage collection or by
        /// Marshal.ReleaseComObject.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(1)]
        public virtual extern ltmmMediaType GetMediaType();
        /// <summary>
        /// The managed ltmmMediaType is passed as a COM interface pointer, and a null reference is
        /// passed as a null pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        public virtual extern void SetMediaType([In, MarshalAs(UnmanagedType.Interface)] ltmmMediaType MediaType);
        /// <summary>
        /// The attribute order differs from the neighbouring methods, but attribute order has no
        /// effect on binding. The method returns the same ltmmMediaSample type that DeliverSample
        /// accepts, so a sample obtained here can be handed to DeliverSample.
        /// </summary>
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern ltmmMediaSample GetSampleBuffer([In] int TimeOut);
        /// <summary>
        /// MediaSample has no [In] attribute, but a by-value parameter defaults to the in
        /// direction. It is therefore marshaled exactly as if [In] were written.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        public virtual extern void DeliverSample([In] int TimeOut, [MarshalAs(UnmanagedType.Interface)] ltmmMediaSample MediaSample);
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DeliverEndOfStream([In] int TimeOut);
        /// <summary>
        /// The result is an untyped IUnknown. Casting it to a COM interface makes the runtime call
        /// QueryInterface, and the cast throws InvalidCastException if the native object does not
        /// support that interface.
        /// </summary>
        [return: MarshalAs(UnmanagedType.IUnknown)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern object GetWrappedObject();
        /// <summary>
        /// If pObject is a managed object rather than a COM object, the runtime passes the IUnknown
        /// of a COM callable wrapper that it creates for it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetWrappedObject([In, MarshalAs(UnmanagedType.IUnknown)] object pObject);
    }

    /// <summary>
    /// Receiving-side counterpart of the sample source: its GetSample returns the same
    /// ltmmMediaSample type that the source delivers.
    /// </summary>
    [ComImport, 
    Guid("0016102A-B1BA-11CE-ABC6-F5B2E79D9E3F"), 
    ClassInterface(ClassInterfaceType.None), TypeLibType(2)]
    public class ltmmSampleTargetClass : 
        IltmmSampleTarget, ltmmSampleTarget, IltmmObjectWrapper
    {
        /// <summary>
        /// SetAcceptedMediaType and GetAcceptedMediaType form a pair on DispIds 1 and 2.
        /// GetConnectedMediaType has no setter in this class.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern void SetAcceptedMediaType([In, MarshalAs(UnmanagedType.Interface)] ltmmMediaType pMediaType);
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern ltmmMediaType GetAcceptedMediaType();
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern ltmmMediaType GetConnectedMediaType();
        /// <summary>
        /// The parameter is named lTimeout here and TimeOut in the sample source. For vtable calls
        /// only position and type matter, so renaming it does not change binding.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ltmmMediaSample GetSample([In] int lTimeout);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        public virtual extern object GetWrappedObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetWrappedObject([In, MarshalAs(UnmanagedType.IUnknown)] object pObject);
    }

    /// <summary>
    /// Values run 0 to 7 without gaps and are single choices, not flags.
    /// </summary>
    public enum ltmmScaleMode
    {
        ltmmUser = 0,
        ltmmTwips = 1,
        ltmmPoints = 2,
        ltmmPixels = 3,
        ltmmCharacters = 4,
        ltmmInches = 5,
        ltmmMillimeters = 6,
        ltmmCentimeters = 7
    }

    /// <summary>
    /// These are exclusive choices, not bit flags. Combining two with OR yields another member by
    /// accident: Stretch | Normal is 1 | 2 = 3, which equals ltmmThreeQuarter.
    /// </summary>
    public enum ltmmSizeMode
    {
        ltmmFit = 0,
        ltmmStretch = 1,
        ltmmNormal = 2,
        ltmmThreeQuarter = 3,
        ltmmHalf = 4,
        ltmmDouble = 5
    }

    /// <summary>
    /// Casting an int outside -9 to -1 to this type raises no error and simply yields an unnamed
    /// value. Enum.IsDefined can check a value before it is passed.
    /// </summary>
    public enum ltmmStillQuality
    {
        /// <summary>
        /// Every value is negative, from -9 to -1, so they can be told apart from positive quality
        /// numbers in the same int.
        /// </summary>
        ltmmStillQuality_MC = -9,
        ltmmStillQuality_MCQ = -8,
        ltmmStillQuality_SQT = -7,
        ltmmStillQuality_SQS = -6,
        ltmmStillQuality_QS = -5,
        ltmmStillQuality_QMS = -4,
        ltmmStillQuality_QFS = -3,
        ltmmStillQuality_PQ2 = -2,
        ltmmStillQuality_PQ1 = -1
    }

    /// <summary>
    /// Stream wrapper built on the standard ComTypes.IStream. A .NET Stream is not an IStream, so
    /// it must be adapted to that interface before it can be given to SetStream.
    /// </summary>
    [ComImport, 
    Guid("00161059-B1BA-11CE-ABC6-F5B2E79D9E3F"), 
    ClassInterface(ClassInterfaceType.None), TypeLibType(2)]
    public class ltmmStreamMonikerClass : 
        IltmmStreamMoniker, ltmmStreamMoniker
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetStream([In, MarshalAs(UnmanagedType.Interface)] IStream pStream);
        /// <summary>
        /// The stream comes back through an out parameter rather than a return value. A failing
        /// HRESULT is still turned into an exception, and in that case the out value must not be
        /// relied on.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetStream([MarshalAs(UnmanagedType.Interface)] out IStream ppStream);
    }

    [ComImport, 
    Guid("001610A1-B1BA-11CE-ABC6-F5B2E79D9E3F"), 
    ClassInterface(ClassInterfaceType.None), TypeLibType(2)]
    public class ltmmSupportManagerClass : 
        IltmmSupportManager, ltmmSupportManager
    {
        /// <summary>
        /// With no MarshalAs, a bool result in a COM method is marshaled as a VARIANT_BOOL, not as
        /// a 4-byte Win32 BOOL.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern bool IsSupportLocked([In] int Support);
        /// <summary>
        /// UnlockSupport takes the Support code and a Key string, both given as parameters by the
        /// caller. Check IsSupportLocked with the same code to see whether the unlock applied.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void UnlockSupport([In] int Support, [In, MarshalAs(UnmanagedType.BStr)] string Key);
    }

    /// <summary>
    /// The DispIds in this class jump from 1 to 9, 10, 16, 17, 19 and 20. Each must keep its exact
    /// value for late-bound callers, so closing the gaps would break dispatch.
    /// </summary>
    [ComImport, 
    Guid("00161057-B1BA-11CE-ABC6-F5B2E79D9E3F"), 
    ClassInterface(ClassInterfaceType.None)]
    public class ltmmTVTunerClass : 
        IltmmTVTuner, ltmmTVTuner, IltmmObjectWrapper
    {
        /// <summary>
        /// All three channel arguments are passed by value as 32-bit ints.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern void SetChannel([In] int Channel, [In] int VideoSubChannel, [In] int AudioSubChannel);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(9)]
        public virtual extern void Logon([In] int hCurrentUser);
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Logout();
        [DispId(16)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int AutoTune([In] int Channel);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(17)]
        public virtual extern void StoreAutoTune();
        /// <summary>
        /// SetInputType and GetInputType are keyed by the same Index argument. The InputType value
        /// is a plain int, so an enum constant needs a cast.
        /// </summary>
        [DispId(19)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetInputType([In] int Index, [In] int InputType);
        [DispId(20)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int GetInputType([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        public virtual extern object GetWrappedObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetWrappedObject([In, MarshalAs(UnmanagedType.IUnknown)] object pObject);
    }

    /// <summary>
    /// Declares only the wrapper pair. Callers use this object through the interfaces it lists.
    /// </summary>
    [ComImport, 
    Guid("00161047-B1BA-11CE-ABC6-F5B2E79D9E3F"), 
    ClassInterface(ClassInterfaceType.None)]
    public class ltmmTargetDeviceClass : 
        IltmmTargetDevice, ltmmTargetDevice, IltmmObjectWrapper
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        public virtual extern object GetWrappedObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetWrappedObject([In, MarshalAs(UnmanagedType.IUnknown)] object pObject);
    }

    /// <summary>
    /// Same Item/Find/Refresh layout and DispIds 2, 5 and 6 as the renderer collection, but Item
    /// returns ltmmTargetDevice.
    /// </summary>
    [ComImport, 
    Guid("00161048-B1BA-11CE-ABC6-F5B2E79D9E3F"), 
    ClassInterface(ClassInterfaceType.None)]
    public class ltmmTargetDevicesClass : 
        IltmmTargetDevices, ltmmTargetDevices
    {
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern ltmmTargetDevice Item([In] int Index);
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int Find([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Refresh();
    }

    /// <summary>
    /// GetCacheObject and GetCacheObjectDispatch take the same ObjType argument. One returns a raw
    /// IUnknown and the other an IDispatch, on DispIds 15 and 16.
    /// </summary>
    [ComImport, 
    Guid("00161041-B1BA-11CE-ABC6-F5B2E79D9E3F"), 
    ClassInterface(ClassInterfaceType.None)]
    public class ltmmTargetFormatClass : 
        IltmmTargetFormat, ltmmTargetFormat
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(11)]
        public virtual extern int IsValidCompressor([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [DispId(15)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        public virtual extern object GetCacheObject([In] int ObjType);
        /// <summary>
        /// Because the result is marshaled as IDispatch, it can be used late-bound, for example
        /// through dynamic in C#.
        /// </summary>
        [DispId(16)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern object GetCacheObjectDispatch([In] int ObjType);
        /// <summary>
        /// HasCacheDialog takes the same Dialog int as ShowCacheDialog, so a caller can test for a
        /// dialog before asking to show it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(17)]
        public virtual extern bool HasCacheDialog([In] int Dialog);
        [DispId(18)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ShowCacheDialog([In] int Dialog, [In] int hWnd);
    }

    /// <summary>
    /// A three-state result, not a bool. Indeterminate (1) lies between Invalid (0) and Valid (2),
    /// so testing for non-zero treats it as valid.
    /// </summary>
    public enum ltmmTargetFormat_Compressor
    {
        ltmmTargetFormat_Compressor_Invalid = 0,
        ltmmTargetFormat_Compressor_Indeterminate = 1,
        ltmmTargetFormat_Compressor_Valid = 2
    }

    /// <summary>
    /// Shares member suffixes and values 0 to 4 with ltmmTargetFormat_Object. Casting a value from
    /// one enum to the other by number keeps the matching name, but only while both lists stay in
    /// the same order.
    /// </summary>
    public enum ltmmTargetFormat_Dlg
    {
        ltmmTargetFormat_Dlg_Mux = 0,
        ltmmTargetFormat_Dlg_Sink = 1,
        ltmmTargetFormat_Dlg_VideoCompressor = 2,
        ltmmTargetFormat_Dlg_AudioCompressor = 3,
        ltmmTargetFormat_Dlg_AVMux = 4
    }

    public enum ltmmTargetFormat_Object
    {
        ltmmTargetFormat_Object_Mux = 0,
        ltmmTargetFormat_Object_Sink = 1,
        ltmmTargetFormat_Object_VideoCompressor = 2,
        ltmmTargetFormat_Object_AudioCompressor = 3,
        ltmmTargetFormat_Object_AVMux = 4
    }

    /// <summary>
    /// The enum has no [Flags] attribute, so ToString on a combined value such as 3 prints the
    /// number rather than the member names.
    /// </summary>
    public enum ltmmTargetFormat_Stream
    {
        /// <summary>
        /// These are bit flags, so stream kinds combine with OR. For example, Audio plus Video is 1
        /// | 2 = 3.
        /// </summary>
        ltmmTargetFormat_Stream_Audio = 1,
        ltmmTargetFormat_Stream_Video = 2,
        ltmmTargetFormat_Stream_CC = 4,
        ltmmTargetFormat_Stream_Midi = 8,
        ltmmTargetFormat_Stream_Other = 0x10,
        /// <summary>
        /// Six flags occupy bits 0 to 5. Setting all of them gives 1 + 2 + 4 + 8 + 16 + 32 = 0x3F =
        /// 63.
        /// </summary>
        ltmmTargetFormat_Stream_KLV = 0x20
    }

    /// <summary>
    /// Editable collection with Item, Find, Remove, Add and RemoveAll on DispIds 2, 5, 6, 7 and 8.
    /// DispId 6 means Remove here but Refresh in the other collections, so the numbers are per
    /// collection.
    /// </summary>
    [ComImport, 
    Guid("00161042-B1BA-11CE-ABC6-F5B2E79D9E3F"), 
    ClassInterface(ClassInterfaceType.None)]
    public class ltmmTargetFormatsClass : 
        IltmmTargetFormats, ltmmTargetFormats
    {
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ltmmTargetFormat Item([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        public virtual extern int Find([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        public virtual extern void Remove([In] int Index);
        /// <summary>
        /// Add takes both a Name and an Index. The Name string is marshaled as a BSTR copy, as in
        /// Find.
        /// </summary>
        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Add([In, MarshalAs(UnmanagedType.BStr)] string Name, [In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(8)]
        public virtual extern void RemoveAll();
    }

    public enum ltmmTunerInputType
    {
        ltmmTunerInputCable = 0,
        ltmmTunerInputAntenna = 1
    }

    /// <summary>
    /// Because DEFAULT is 0, the test (mode &amp; ltmmTUNER_MODE_DEFAULT) != 0 is never true.
    /// Compare for equality with 0 instead.
    /// </summary>
    public enum ltmmTunerModeType
    {
        /// <summary>
        /// Values are powers of two except DEFAULT, which is 0, so modes can be combined as a mask.
        /// </summary>
        ltmmTUNER_MODE_DEFAULT = 0,
        ltmmTUNER_MODE_TV = 1,
        ltmmTUNER_MODE_FM_RADIO = 2,
        ltmmTUNER_MODE_AM_RADIO = 4,
        ltmmTUNER_MODE_DSS = 8
    }

    public enum ltmmTunerSignalStrength
    {
        /// <summary>
        /// -1 means the tuner cannot report strength. It is different from 0, which means no
        /// signal.
        /// </summary>
        ltmmTUNER_HASNOSIGNALSTRENGTH = -1,
        ltmmTUNER_NOSIGNAL = 0,
        ltmmTUNER_SIGNALPRESENT = 1
    }

    /// <summary>
    /// Only the two negative markers are named. Any positive sub-channel number is valid in the
    /// underlying int but has no member name.
    /// </summary>
    public enum ltmmTunerSubChannel
    {
        ltmmTUNER_SUBCHAN_NO_TUNE = -2,
        ltmmTUNER_SUBCHAN_DEFAULT = -1
    }

    public enum ltmmVALID_UOP_FLAG
    {
        /// <summary>
        /// Each operation has its own bit. For example, Stop plus Pause_On is 0x8 | 0x80000 =
        /// 0x80008.
        /// </summary>
        ltmmUOP_FLAG_Play_Title_Or_AtTime = 1,
        ltmmUOP_FLAG_Play_Chapter = 2,
        ltmmUOP_FLAG_Play_Title = 4,
        ltmmUOP_FLAG_Stop = 8,
        ltmmUOP_FLAG_ReturnFromSubMenu = 0x10,
        ltmmUOP_FLAG_Play_Chapter_Or_AtTime = 0x20,
        ltmmUOP_FLAG_PlayPrev_Or_Replay_Chapter = 0x40,
        ltmmUOP_FLAG_PlayNext_Chapter = 0x80,
        ltmmUOP_FLAG_Play_Forwards = 0x100,
        ltmmUOP_FLAG_Play_Backwards = 0x200,
        ltmmUOP_FLAG_ShowMenu_Title = 0x400,
        ltmmUOP_FLAG_ShowMenu_Root = 0x800,
        ltmmUOP_FLAG_ShowMenu_SubPic = 0x1000,
        ltmmUOP_FLAG_ShowMenu_Audio = 0x2000,
        ltmmUOP_FLAG_ShowMenu_Angle = 0x4000,
        ltmmUOP_FLAG_ShowMenu_Chapter = 0x8000,
        ltmmUOP_FLAG_Resume = 0x10000,
        ltmmUOP_FLAG_Select_Or_Activate_Button = 0x20000,
        ltmmUOP_FLAG_Still_Off = 0x40000,
        ltmmUOP_FLAG_Pause_On = 0x80000,
        ltmmUOP_FLAG_Select_Audio_Stream = 0x100000,
        ltmmUOP_FLAG_Select_SubPic_Stream = 0x200000,
        ltmmUOP_FLAG_Select_Angle = 0x400000,
        ltmmUOP_FLAG_Select_Karaoke_Audio_Presentation_Mode = 0x800000,
        /// <summary>
        /// The 25 flags use bits 0 to 24, so the full mask is 0x1FFFFFF. Test a single operation
        /// with (flags &amp; ltmmUOP_FLAG_Stop) != 0.
        /// </summary>
        ltmmUOP_FLAG_Select_Video_Mode_Preference = 0x1000000
    }

    /// <summary>
    /// Thirteen parameterless transport methods on DispIds 1 to 13, then a timecode read on DispId
    /// 14 and a timecode seek on DispId 15.
    /// </summary>
    [ComImport, 
    Guid("0016103D-B1BA-11CE-ABC6-F5B2E79D9E3F"), 
    ClassInterface(ClassInterfaceType.None)]
    public class ltmmVCRControlClass : 
        IltmmVCRControl, ltmmVCRControl, IltmmObjectWrapper
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern void Play();
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Stop();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        public virtual extern void Pause();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        public virtual extern void FastForward();
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Rewind();
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Record();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        public virtual extern void PauseRecording();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(8)]
        public virtual extern void StepForward();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(9)]
        public virtual extern void StepBackward();
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void FastestForward();
        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SlowestForward();
        [DispId(12)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void FastestReverse();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(13)]
        public virtual extern void SlowestReverse();
        /// <summary>
        /// ReadTimecode returns the same int type that SeekTimecode accepts, so a value read here
        /// can be passed back to seek.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(14)]
        public virtual extern int ReadTimecode();
        [DispId(15)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SeekTimecode([In] int Timecode);
        [return: MarshalAs(UnmanagedType.IUnknown)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern object GetWrappedObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetWrappedObject([In, MarshalAs(UnmanagedType.IUnknown)] object pObject);
    }

    /// <summary>
    /// NotPresent (0) and Unknown (1) are separate states, so a zero value cannot stand for
    /// unknown.
    /// </summary>
    public enum ltmmVCRControl_DeviceType
    {
        ltmmVCRControl_DeviceType_NotPresent = 0,
        ltmmVCRControl_DeviceType_Unknown = 1,
        ltmmVCRControl_DeviceType_Camera = 2,
        ltmmVCRControl_DeviceType_DVHS = 3,
        ltmmVCRControl_DeviceType_VCR = 4
    }

    /// <summary>
    /// Uses the same 0 NotPresent and 1 Unknown convention as the device type enum. Real media
    /// kinds start at 2.
    /// </summary>
    public enum ltmmVCRControl_MediaType
    {
        ltmmVCRControl_MediaType_NotPresent = 0,
        ltmmVCRControl_MediaType_Unknown = 1,
        ltmmVCRControl_MediaType_VHS = 2,
        ltmmVCRControl_MediaType_DVC = 3
    }

    public enum ltmmVCRControl_Mode
    {
        /// <summary>
        /// Values 1 to 13 follow the same order as the transport methods Play through
        /// SlowestReverse, DispIds 1 to 13.
        /// </summary>
        ltmmVCRControl_Mode_Unknown = 0,
        ltmmVCRControl_Mode_Play = 1,
        ltmmVCRControl_Mode_Stop = 2,
        ltmmVCRControl_Mode_Pause = 3,
        ltmmVCRControl_Mode_FastForward = 4,
        ltmmVCRControl_Mode_Rewind = 5,
        ltmmVCRControl_Mode_Record = 6,
        ltmmVCRControl_Mode_PauseRecording = 7,
        ltmmVCRControl_Mode_StepForward = 8,
        ltmmVCRControl_Mode_StepBackward = 9,
        ltmmVCRControl_Mode_FastestForward = 10,
        ltmmVCRControl_Mode_SlowestForward = 11,
        ltmmVCRControl_Mode_FastestReverse = 12,
        ltmmVCRControl_Mode_SlowestReverse = 13
    }

    /// <summary>
    /// Read-only collection with only Item and Find. Unlike the other collections it declares no
    /// Refresh.
    /// </summary>
    [ComImport, 
    Guid("00161088-B1BA-11CE-ABC6-F5B2E79D9E3F"), 
    ClassInterface(ClassInterfaceType.None)]
    public class ltmmVideoFormatsClass : 
        IltmmVideoFormats, ltmmVideoFormats
    {
        /// <summary>
        /// Item takes a 32-bit index and returns an ltmmVideoFormat wrapped in a runtime callable
        /// wrapper.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(2)]
        public virtual extern ltmmVideoFormat Item([In] int Index);
        /// <summary>
        /// Find matches on subtype name, width and height together. Its result is an int, which can
        /// be passed to Item.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        public virtual extern int Find(
            [In, MarshalAs(UnmanagedType.BStr)] string SubType, 
            [In] int Width, [In] int Height);
    }
}
