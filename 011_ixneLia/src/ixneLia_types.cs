// Stands in for the interop types of the ixneLia component that were missing from this part.
namespace ixneLia
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// CHttpMain shares this GUID, and its CoClass attribute lets C# code write new CHttpMain() to
    /// create a CHttpMainClass instance.
    /// </summary>
    [ComImport, TypeLibType((short) 0x10D0), Guid("5D0C6F41-2B7E-4E47-9B8A-6C1F2E3A7B10")]
    public interface _CHttpMain { }

    [ComImport, Guid("5D0C6F41-2B7E-4E47-9B8A-6C1F2E3A7B10"), CoClass(typeof(CHttpMainClass))]
    public interface CHttpMain : _CHttpMain, __CHttpMain_Event { }

    [ComImport, Guid("C60F843C-4F9F-486A-ABBA-402D786FA649"), CoClass(typeof(CDrataTiaClass))]
    public interface CDrataTia : _CDrataTia, __CDrataTia_Event { }

    /// <summary>
    /// ComEventInterface pairs the COM source interface with a provider class that connects .NET
    /// handlers to the component's connection points.
    /// </summary>
    [ComVisible(false), ComEventInterface(typeof(__CHttpMain), typeof(__CHttpMain_EventProvider))]
    public interface __CHttpMain_Event { }

    [ComVisible(false), ComEventInterface(typeof(__CDrataTia), typeof(__CDrataTia_EventProvider))]
    public interface __CDrataTia_Event { }

    /// <summary>
    /// Handler signatures for the component's events.
    /// </summary>
    [ComVisible(false)] public delegate void __CHttpMain_StatusEventHandler([In] int lStep, [In] string strDescription);
    [ComVisible(false)] public delegate void __CHttpMain_DownLoadReadyEventHandler([In] string strDownFileName, [In] double dTotalSize);
    [ComVisible(false)] public delegate void __CHttpMain_DownLoadCompletedEventHandler([In] string strDownFileName);
    /// <summary>
    /// The ref parameters let a handler pass proxy or login credentials back to the component.
    /// </summary>
    [ComVisible(false)] public delegate void __CHttpMain_SetupProxyEventHandler(ref string pszProxyUser, ref string pszProxyPwd);
    [ComVisible(false)] public delegate void __CHttpMain_SetupAuthenticateEventHandler(ref string pszUserName, ref string pszUserPwd);
    /// <summary>
    /// OnMessage hands its handler a single string.
    /// </summary>
    [ComVisible(false)] public delegate void __CDrataTia_OnMessageEventHandler([In] string strString);
}
