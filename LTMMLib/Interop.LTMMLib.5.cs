/*
 * Declares COM interop interfaces through which managed code drives native media objects:
 * processor, renderer, target device, target format and video format collections; a sample source
 * and sample target that exchange media samples and media types; a stream holder; a support-unlock
 * manager; and tuner, VCR, video property and mutual-exclusion stream controls. None of the
 * methods has a managed body, so each call goes through the runtime's COM layer to the native
 * object behind the wrapper the caller has cast to one of these types. The collection interfaces
 * share one shape: an Item that takes an int index, and a Find that takes a name, or for video
 * formats a subtype and size, and returns an int of the same type. Several interfaces form version
 * chains in which a derived member repeats the base member's DispId, so late-bound callers reach
 * the same entry through any level.
 */
namespace LTMMLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    /// <summary>
    /// TypeLibType 0x1040 combines FDual and FDispatchable, so calls can go through the vtable or
    /// through IDispatch. For ComImport interfaces the order of the declared methods fixes the
    /// vtable slots, so reordering or inserting members here misroutes every later call.
    /// </summary>
    [ComImport, TypeLibType(0x1040), Guid("00161007-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    public interface IltmmProcessor1
    {
        /// <summary>
        /// MethodImplOptions.InternalCall with MethodCodeType.Runtime means the CLR's COM interop
        /// layer supplies the body. A failing HRESULT from the native side is thrown as an
        /// exception instead of being returned.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(3)]
        bool HasDialog([In] int Dialog);
        /// <summary>
        /// The owner window is passed as a 32-bit int, so a caller holding an IntPtr handle must
        /// convert it to int before the call. Dialog is the same int parameter type that HasDialog
        /// takes.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(4)]
        void ShowDialog([In] int Dialog, [In] int hWnd);
    }

    /// <summary>
    /// A .NET interface does not inherit the COM vtable slots of its base interface. Members the
    /// derived interface must expose are redeclared with 'new', and they must keep their DispIds
    /// and order to reach the same native entries.
    /// </summary>
    [ComImport, TypeLibType(0x1040), Guid("001610BC-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    public interface IltmmProcessors : IltmmProcessors1
    {
        /// <summary>
        /// Marshaling the result as UnmanagedType.Interface makes the runtime return a wrapper
        /// typed as ltmmProcessor rather than a plain object, so the caller needs no cast.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        new ltmmProcessor Item([In] int Index);
        /// <summary>
        /// Find through RemoveAll repeat the IltmmProcessors1 signatures and DispIds 4 to 8 one for
        /// one, so a late-bound call by DispId reaches the same member through either interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(4)]
        int Find([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Refresh();
        /// <summary>
        /// Index is a plain int with no managed range check. Any rejection of an out-of-range value
        /// happens on the native side.
        /// </summary>
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Remove([In] int Index);
        /// <summary>
        /// This Add takes a processor object plus a position, unlike IltmmTargetFormats.Add, which
        /// takes a name. The parameter named Item is a separate identifier from the Item method.
        /// </summary>
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Add([In, MarshalAs(UnmanagedType.Interface)] ltmmProcessor Item, [In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(8)]
        void RemoveAll();
        /// <summary>
        /// Only this derived interface declares this method, at DispId 9. A reference typed as
        /// IltmmProcessors1 must be cast to IltmmProcessors first, which makes the runtime query
        /// the native object for this interface's GUID. fRegister is a bool, marshaled as
        /// VARIANT_BOOL in COM interop.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(9)]
        void RegisterExternalProcessor([In, MarshalAs(UnmanagedType.BStr)] string Name, [In] bool fRegister);
    }

    /// <summary>
    /// This is the base collection interface; IltmmProcessors extends it with
    /// RegisterExternalProcessor at DispId 9.
    /// </summary>
    [ComImport, Guid("00161008-B1BA-11CE-ABC6-F5B2E79D9E3F"), TypeLibType(0x1040)]
    public interface IltmmProcessors1
    {
        /// <summary>
        /// These DispIds, 2 and 4 to 8, are the same numbers IltmmProcessors uses, which lets one
        /// late-bound caller work against either version.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ltmmProcessor Item([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(4)]
        int Find([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(5)]
        void Refresh();
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Remove([In] int Index);
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Add([In, MarshalAs(UnmanagedType.Interface)] ltmmProcessor Item, [In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(8)]
        void RemoveAll();
    }

    /// <summary>
    /// Only lookup and refresh are declared for renderers. There is no Add, Remove or RemoveAll,
    /// and Find sits at DispId 5 rather than the 4 used by the processor collections.
    /// </summary>
    [ComImport, TypeLibType(0x1040), Guid("0016102E-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    public interface IltmmRenderers
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ltmmRenderer Item([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(5)]
        int Find([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Refresh();
    }

    /// <summary>
    /// The sample types tie the methods together. GetSampleBuffer returns an ltmmMediaSample, and
    /// DeliverSample accepts that same type, so a buffer taken here can be handed back for
    /// delivery. DeliverEndOfStream takes only a time-out value.
    /// </summary>
    [ComImport, Guid("0016100D-B1BA-11CE-ABC6-F5B2E79D9E3F"), TypeLibType(0x1040)]
    public interface IltmmSampleSource
    {
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ltmmMediaType GetMediaType();
        /// <summary>
        /// SetMediaType accepts the same ltmmMediaType type that GetMediaType returns, so a type
        /// read from one object can be passed to another.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        void SetMediaType([In, MarshalAs(UnmanagedType.Interface)] ltmmMediaType MediaType);
        /// <summary>
        /// TimeOut goes to the native call unchanged; the managed side adds no waiting of its own.
        /// </summary>
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ltmmMediaSample GetSampleBuffer([In] int TimeOut);
        /// <summary>
        /// MediaSample has no [In] attribute, but interface-typed parameters are in-only by
        /// default. The native side receives the pointer, and the caller's reference is not
        /// replaced after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(4)]
        void DeliverSample([In] int TimeOut, [MarshalAs(UnmanagedType.Interface)] ltmmMediaSample MediaSample);
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DeliverEndOfStream([In] int TimeOut);
    }

    /// <summary>
    /// These methods are the receiving counterpart of IltmmSampleSource.
    /// </summary>
    [TypeLibType(0x1040), Guid("0016100E-B1BA-11CE-ABC6-F5B2E79D9E3F"), ComImport]
    public interface IltmmSampleTarget
    {
        /// <summary>
        /// The accepted type set here is read back through GetAcceptedMediaType.
        /// GetConnectedMediaType has no matching setter, so its value comes only from the native
        /// object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1)]
        void SetAcceptedMediaType([In, MarshalAs(UnmanagedType.Interface)] ltmmMediaType pMediaType);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ltmmMediaType GetAcceptedMediaType();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ltmmMediaType GetConnectedMediaType();
        /// <summary>
        /// GetSample returns the same ltmmMediaSample type that IltmmSampleSource.DeliverSample
        /// takes, so a sample pulled here can be passed to a source's DeliverSample.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ltmmMediaSample GetSample([In] int lTimeout);
    }

    /// <summary>
    /// InterfaceType 1 is InterfaceIsIUnknown, so this is a vtable-only interface with no IDispatch
    /// and no DispIds. It can only be called early-bound, and slot order is the declaration order.
    /// </summary>
    [InterfaceType(1), ComImport, Guid("0016105A-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    public interface IltmmStreamMoniker
    {
        /// <summary>
        /// This parameter is the COM IStream from System.Runtime.InteropServices.ComTypes.
        /// System.IO.Stream does not implement it, so a managed stream must be wrapped in a class
        /// that implements this IStream before it is passed.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetStream([In, MarshalAs(UnmanagedType.Interface)] IStream pStream);
        /// <summary>
        /// With both out and [Out], no value goes in. The runtime wraps the returned pointer as an
        /// IStream, and a null pointer comes back as null.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetStream([MarshalAs(UnmanagedType.Interface), Out] out IStream ppStream);
    }

    /// <summary>
    /// Both methods key on the same int Support parameter. The Key string is marshaled as a BSTR
    /// that is allocated for the call and freed after it.
    /// </summary>
    [TypeLibType(0x1040), ComImport, Guid("001610A2-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    public interface IltmmSupportManager
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1)]
        bool IsSupportLocked([In] int Support);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        void UnlockSupport([In] int Support, [In, MarshalAs(UnmanagedType.BStr)] string Key);
    }

    /// <summary>
    /// The DispIds run 1, 9, 10, 16, 17, 19 and 20 (0x10 through 0x13 are hexadecimal), so they are
    /// not contiguous. Late-bound callers must use these exact numbers, while early-bound calls go
    /// by declaration order.
    /// </summary>
    [TypeLibType(0x1040), Guid("00161058-B1BA-11CE-ABC6-F5B2E79D9E3F"), ComImport]
    public interface IltmmTVTuner
    {
        /// <summary>
        /// The channel and both sub-channel values travel in one call rather than through separate
        /// setters.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetChannel([In] int Channel, [In] int VideoSubChannel, [In] int AudioSubChannel);
        [DispId(9), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Logon([In] int hCurrentUser);
        [DispId(10), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Logout();
        [DispId(0x10), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int AutoTune([In] int Channel);
        [DispId(0x11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StoreAutoTune();
        /// <summary>
        /// SetInputType and GetInputType share the Index parameter. The int passed here is of the
        /// same type that GetInputType returns for an Index.
        /// </summary>
        [DispId(0x13), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetInputType([In] int Index, [In] int InputType);
        [DispId(20), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int GetInputType([In] int Index);
    }

    /// <summary>
    /// This has the same shape as IltmmRenderers: Item at 2, Find at 5 and Refresh at 6, with no
    /// methods for adding or removing entries.
    /// </summary>
    [TypeLibType(0x1040), ComImport, Guid("00161046-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    public interface IltmmTargetDevices
    {
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ltmmTargetDevice Item([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(5)]
        int Find([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Refresh();
    }

    /// <summary>
    /// This interface redeclares members of IltmmTargetFormat2 and adds the cache methods at
    /// DispIds 15 to 0x12. The DispIds must match the type library for late-bound callers.
    /// </summary>
    [TypeLibType(0x1040), Guid("0016109B-B1BA-11CE-ABC6-F5B2E79D9E3F"), ComImport]
    public interface IltmmTargetFormat : IltmmTargetFormat2
    {
        /// <summary>
        /// This repeats IltmmTargetFormat2's DispId 11 with 'new', so a late-bound call by DispId
        /// 11 reaches the same member through either interface.
        /// </summary>
        [DispId(11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        new int IsValidCompressor([In, MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// GetCacheObject and GetCacheObjectDispatch take the same ObjType. The first marshals the
        /// result as IUnknown, and the second returns it through IDispatch, suited to late-bound
        /// use such as C# dynamic.
        /// </summary>
        [DispId(15), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        new object GetCacheObject([In] int ObjType);
        [DispId(0x10), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        new object GetCacheObjectDispatch([In] int ObjType);
        /// <summary>
        /// HasCacheDialog and ShowCacheDialog have the same parameter shapes as IltmmProcessor1's
        /// HasDialog and ShowDialog, with the window handle again passed as an int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x11)]
        new bool HasCacheDialog([In] int Dialog);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x12)]
        new void ShowCacheDialog([In] int Dialog, [In] int hWnd);
    }

    /// <summary>
    /// This middle level of the chain declares only IsValidCompressor, keeping DispId 11.
    /// </summary>
    [ComImport, TypeLibType(0x1040), Guid("00161093-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    public interface IltmmTargetFormat2 : IltmmTargetFormat1
    {
        [DispId(11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        new int IsValidCompressor([In, MarshalAs(UnmanagedType.BStr)] string Name);
    }

    /// <summary>
    /// This is the top of a three-level chain (Formats, Formats2, Formats1) in which each level
    /// redeclares the same members with matching DispIds.
    /// </summary>
    [ComImport, Guid("0016109C-B1BA-11CE-ABC6-F5B2E79D9E3F"), TypeLibType(0x1040)]
    public interface IltmmTargetFormats : IltmmTargetFormats2
    {
        /// <summary>
        /// Item returns ltmmTargetFormat at every level of the chain, so the caller gets the same
        /// typed wrapper whichever of the three interfaces it holds.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        new ltmmTargetFormat Item([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(5)]
        new int Find([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        new void Remove([In] int Index);
        /// <summary>
        /// Add here takes a format name and a position rather than an object, unlike
        /// IltmmProcessors.Add.
        /// </summary>
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        new void Add([In, MarshalAs(UnmanagedType.BStr)] string Name, [In] int Index);
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        new void RemoveAll();
    }

    /// <summary>
    /// This is the base of the chain. Its five members at DispIds 2, 5, 6, 7 and 8 keep those
    /// numbers in IltmmTargetFormats2 and IltmmTargetFormats.
    /// </summary>
    [TypeLibType(0x1040), ComImport, Guid("00161044-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    public interface IltmmTargetFormats1
    {
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ltmmTargetFormat Item([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(5)]
        int Find([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(6)]
        void Remove([In] int Index);
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Add([In, MarshalAs(UnmanagedType.BStr)] string Name, [In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(8)]
        void RemoveAll();
    }

    /// <summary>
    /// This level adds nothing of its own: every member is a 'new' redeclaration of an
    /// IltmmTargetFormats1 member with the same DispId.
    /// </summary>
    [ComImport, TypeLibType(0x1040), Guid("00161094-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    public interface IltmmTargetFormats2 : IltmmTargetFormats1
    {
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        new ltmmTargetFormat Item([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(5)]
        new int Find([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(6)]
        new void Remove([In] int Index);
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        new void Add([In, MarshalAs(UnmanagedType.BStr)] string Name, [In] int Index);
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        new void RemoveAll();
    }

    /// <summary>
    /// The transport commands take no arguments and return nothing. Only ReadTimecode and
    /// SeekTimecode carry data, each as a single int.
    /// </summary>
    [Guid("0016103E-B1BA-11CE-ABC6-F5B2E79D9E3F"), TypeLibType(0x1040), ComImport]
    public interface IltmmVCRControl
    {
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Play();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        void Stop();
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Pause();
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void FastForward();
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Rewind();
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Record();
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void PauseRecording();
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StepForward();
        [DispId(9), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StepBackward();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(10)]
        void FastestForward();
        [DispId(11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SlowestForward();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(12)]
        void FastestReverse();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(13)]
        void SlowestReverse();
        /// <summary>
        /// ReadTimecode returns an int of the same type SeekTimecode accepts.
        /// </summary>
        [DispId(14), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int ReadTimecode();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(15)]
        void SeekTimecode([In] int Timecode);
    }

    /// <summary>
    /// Find here keys on a subtype string plus width and height rather than a single name. Only
    /// Item and Find are declared, at DispIds 2 and 5, with no Refresh.
    /// </summary>
    [ComImport, Guid("0016108A-B1BA-11CE-ABC6-F5B2E79D9E3F"), TypeLibType(0x1040)]
    public interface IltmmVideoFormats
    {
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ltmmVideoFormat Item([In] int Index);
        /// <summary>
        /// Width and Height are plain ints with no managed check before they reach the native side.
        /// </summary>
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int Find([In, MarshalAs(UnmanagedType.BStr)] string SubType, [In] int Width, [In] int Height);
    }

    [ComImport, Guid("00161082-B1BA-11CE-ABC6-F5B2E79D9E3F"), TypeLibType(0x1040)]
    public interface IltmmVideoProcAmp
    {
        /// <summary>
        /// A single call fills all five outputs for the given property, and C# requires a variable
        /// for each 'out'. pCapsFlags and Flags in Set and Get share one flag space.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1)]
        void GetRange([In] int property, out int pMin, out int pMax, out int pSteppingDelta, out int pDefault, out int pCapsFlags);
        /// <summary>
        /// Set sends the value and flags for a property in one call. Get returns the same pair
        /// through two out parameters for that property key.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        void Set([In] int property, [In] int lValue, [In] int Flags);
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Get([In] int property, out int lValue, out int Flags);
    }

    /// <summary>
    /// GetStream's int result has the same type as the StreamNum that AddStream and RemoveStream
    /// take. The DispIds here are 1, 3 and 4.
    /// </summary>
    [TypeLibType(0x1040), Guid("00161056-B1BA-11CE-ABC6-F5B2E79D9E3F"), ComImport]
    public interface IltmmWMMutualExclusion
    {
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int GetStream([In] int Index);
        /// <summary>
        /// StreamNum is passed unchanged; the managed side does not detect whether the number is
        /// already in the list.
        /// </summary>
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AddStream([In] int StreamNum);
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RemoveStream([In] int StreamNum);
    }
}
