namespace LTMMLib
{
    using System.Runtime.InteropServices;

    // The types below are named by the interop declarations beside this file and by QuaraNia, but
    // their type library entries are not at hand: their GUIDs and DispIds are not known here, so
    // they carry none and are plain interfaces, with only the members that their callers use.

    [TypeLibType(0x1040)]
    public interface IltmmCaptureCtrl8 { }

    [TypeLibType(0x1040)]
    public interface IltmmObjectWrapper
    {
        [return: MarshalAs(UnmanagedType.IUnknown)]
        object GetWrappedObject();
        void SetWrappedObject([In, MarshalAs(UnmanagedType.IUnknown)] object pObject);
    }

    [TypeLibType(0x1040)]
    public interface IltmmRenderer { }

    [TypeLibType(0x1040)]
    public interface IltmmTargetDevice { }

    [TypeLibType(0x1040)]
    public interface IltmmTargetFormat1 { }

    /// <summary>
    /// Event side of ltmmConvertCtrlClass; no event of it is handled by its callers.
    /// </summary>
    public interface _IltmmConvertCtrlEvents_Event { }

    /// <summary>
    /// A capture device as IltmmDevices.Item returns it; FriendlyName is the name shown to the user.
    /// </summary>
    public interface ltmmDevice
    {
        string FriendlyName { get; }
    }

    public interface ltmmCompressor
    {
        string FriendlyName { get; }
    }

    /// <summary>
    /// One frame size offered by the capture device, in pixels.
    /// </summary>
    public interface ltmmCaptureSize
    {
        int Width { get; }
        int Height { get; }
    }

    public interface ltmmProcessor : IltmmProcessor1 { }

    public interface ltmmCaptureInput { }
    public interface ltmmCaptureSubType { }
    public interface ltmmMediaType { }
    public interface ltmmMediaSample { }
    public interface ltmmVideoFormat { }
    public interface ltmmDVDChapter { }
    public interface ltmmDVDAudioStream { }
    public interface ltmmDVDSubpictureStream { }
    public interface ltmmDVDTitle : IltmmDVDTitle { }
    public interface ltmmConvert : IltmmConvert { }
    public interface ltmmConvertCtrl : IltmmConvertCtrl { }
    public interface ltmmRenderer : IltmmRenderer { }
    public interface ltmmRenderers : IltmmRenderers { }
    public interface ltmmSampleSource : IltmmSampleSource { }
    public interface ltmmSampleTarget : IltmmSampleTarget { }
    public interface ltmmStreamMoniker : IltmmStreamMoniker { }
    public interface ltmmSupportManager : IltmmSupportManager { }
    public interface ltmmTVTuner : IltmmTVTuner { }
    public interface ltmmTargetDevice : IltmmTargetDevice { }
    public interface ltmmTargetDevices : IltmmTargetDevices { }
    public interface ltmmTargetFormat : IltmmTargetFormat { }
    public interface ltmmTargetFormats : IltmmTargetFormats { }
    public interface ltmmVCRControl : IltmmVCRControl { }
    public interface ltmmVideoFormats : IltmmVideoFormats { }
}
