// Stand-in for two outside type libraries that no package registry serves: the Visual Basic 6
// runtime library (VBRUN, here only its MousePointerConstants enum) and the IObjectSafety type
// library (IObjectSafetyTLB). Only the members the CalviDex interop assembly uses are declared.
using System;
using System.Runtime.InteropServices;

namespace VBRUN
{
    public enum MousePointerConstants
    {
        vbDefault = 0,
    }
}

namespace IObjectSafetyTLB
{
    [ComImport]
    [Guid("CB5BDC81-93C1-11CF-8F20-00805F2CD064")]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface IObjectSafety
    {
        void GetInterfaceSafetyOptions([In] Int32 riid, [In] ref Int32 pdwSupportedOptions, [In] ref Int32 pdwEnabledOptions);

        void SetInterfaceSafetyOptions([In] Int32 riid, [In] Int32 dwOptionsSetMask, [In] Int32 dwEnabledOptions);
    }
}
