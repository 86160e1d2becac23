/*
 * Declares the .NET view of a COM button bar and its collections, so managed code can create the
 * control, fill it with button groups, group items and images, and handle its events. Every call
 * goes through a COM interface and is matched by the DispId on each member. Interfaces bound to a
 * coclass, such as ButtonBar and JSGroupItems, let `new` create the COM object. __ButtonBar_Event
 * turns the __ButtonBar dispatch interface into add/remove pairs that the runtime binds to the
 * delegate types at the end.
 */
using System;
using System.Collections;
using System.Runtime.InteropServices;

namespace CalviDex
{
  #pragma warning disable 1591
  /// <summary>
  /// The integer values cross the COM boundary as plain numbers, so each member must keep its
  /// explicit value; renumbering would change what the control receives.
  /// </summary>
  [Guid("E5B0E87F-65F0-11D2-ACBA-0080ADA85544")]
  public enum jsbbBorderStyleConstants
  {
    /// <summary>
    /// Zero is the default for a fresh enum variable, so an unset border style means no border.
    /// </summary>
    jsbbNone = 0,
    jsbbSingleFlat = 1,
    jsbbSingle3D = 2,
    jsbbDouble3D = 3,
  }
  
  /// <summary>
  /// Two button styles only; any other integer cast to this type is outside the named set.
  /// </summary>
  [Guid("E5B0E880-65F0-11D2-ACBA-0080ADA85544")]
  public enum jsbbButtonStyleConstants
  {
    jsbbDouble = 0,
    jsbbSingle = 1,
  }
  
  /// <summary>
  /// Names the region a hit test reports; jsbbHTNone (0) means the point matched none of the listed
  /// parts.
  /// </summary>
  [Guid("E5B0E881-65F0-11D2-ACBA-0080ADA85544")]
  public enum jsbbHitTestConstants
  {
    jsbbHTNone = 0,
    jsbbHTButtonGroupHeader = 1,
    jsbbHTGroupItem = 2,
    jsbbHTButtonGroup = 3,
    jsbbHTScrollDown = 4,
    jsbbHTScrollUp = 5,
  }
  
  /// <summary>
  /// Chooses between large and small icons, matching the LargeIcon and SmallIcon arguments of group
  /// item creation.
  /// </summary>
  [Guid("E5B0E870-65F0-11D2-ACBA-0080ADA85544")]
  public enum jsbbStyleConstants
  {
    jsbbLargeIcons = 0,
    jsbbSmallIcons = 1,
  }
  
  /// <summary>
  /// A pure dispatch interface that describes the events the control raises; it is only reached
  /// through the connection point wiring set up by __ButtonBar_Event.
  /// </summary>
  [ComImport()]
  [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
  [Guid("E5B0E882-65F0-11D2-ACBA-0080ADA85544")]
  [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
  public interface __ButtonBar
  {
    /// <summary>
    /// PreserveSig keeps the raw signature, so no HRESULT is turned into an exception. FUiDefault
    /// marks ItemClick as the default event.
    /// </summary>
    [PreserveSig()]
    [TypeLibFunc(TypeLibFuncFlags.FUiDefault)]
    [DispId(1)]
    void ItemClick([MarshalAs(UnmanagedType.Interface), In()] JSGroupItem Item);
    
    [PreserveSig()]
    [DispId(2)]
    void GroupClick([MarshalAs(UnmanagedType.Interface), In()] JSButtonGroup ButtonGroup);
    
    [PreserveSig()]
    [DispId(3)]
    void Click();
    
    [PreserveSig()]
    [DispId(4)]
    void DblClick();
    
    /// <summary>
    /// The mouse arguments are In/Out by reference, so a handler that changes Button, Shift, X or Y
    /// passes the new value back to the control.
    /// </summary>
    [PreserveSig()]
    [DispId(5)]
    void MouseDown([In(), Out()] ref short Button, [In(), Out()] ref short Shift, [In(), Out()] ref float X, [In(), Out()] ref float Y);
    
    [PreserveSig()]
    [DispId(6)]
    void MouseMove([In(), Out()] ref short Button, [In(), Out()] ref short Shift, [In(), Out()] ref float X, [In(), Out()] ref float Y);
    
    [PreserveSig()]
    [DispId(7)]
    void MouseUp([In(), Out()] ref short Button, [In(), Out()] ref short Shift, [In(), Out()] ref float X, [In(), Out()] ref float Y);
  }
  
  /// <summary>
  /// The images collection; deriving from IEnumerable lets foreach walk it through the enumerator
  /// below.
  /// </summary>
  [ComImport()]
  [Guid("E5B0E878-65F0-11D2-ACBA-0080ADA85544")]
  [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
  public interface _JSImages : IEnumerable
  {
    /// <summary>
    /// Picture is passed by reference. Index and Key carry the Optional attribute, so a call may
    /// leave them out and the compiler supplies their defaults. The added image comes back as a
    /// JSImage.
    /// </summary>
    [DispId(1610809351)]
    [return: MarshalAs(UnmanagedType.Interface)]
    JSImage Add([MarshalAs(UnmanagedType.Interface), In(), Out()] ref stdole.StdPicture Picture, [Optional(), In(), Out()] ref short Index, [Optional(), MarshalAs(UnmanagedType.BStr), In(), Out()] ref string Key);
    
    /// <summary>
    /// Index is marshaled as a VARIANT, so any object type can be passed and the control decides
    /// how to read it.
    /// </summary>
    [DispId(1610809355)]
    void Remove([MarshalAs(UnmanagedType.Struct), In()] Object Index);
    
    /// <summary>
    /// DispId -4 is the standard new-enum id; the custom marshaler wraps the COM enumerator in a
    /// .NET IEnumerator so foreach works.
    /// </summary>
    [DispId(-4)]
    [TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
    System.Collections.IEnumerator GetEnumerator();
    
    [DispId(1610809359)]
    void Clear();
  }
  
  /// <summary>
  /// Same collection pattern as _JSImages, but its Add builds a group item from a caption and
  /// optional icons.
  /// </summary>
  [ComImport()]
  [Guid("E5B0E86A-65F0-11D2-ACBA-0080ADA85544")]
  [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
  public interface _JSGroupItems : IEnumerable
  {
    /// <summary>
    /// Every argument is optional and passed by reference. The icons are VARIANTs, so each may be a
    /// picture, an index or a key, as the control accepts.
    /// </summary>
    [DispId(1610809348)]
    [return: MarshalAs(UnmanagedType.Interface)]
    JSGroupItem Add([Optional(), In(), Out()] ref short Index, [MarshalAs(UnmanagedType.BStr), Optional(), In(), Out()] ref string Key, [MarshalAs(UnmanagedType.BStr), Optional(), In(), Out()] ref string Caption, [MarshalAs(UnmanagedType.Struct), Optional(), In(), Out()] ref Object LargeIcon, [MarshalAs(UnmanagedType.Struct), Optional(), In(), Out()] ref Object SmallIcon);
    
    [DispId(1610809350)]
    void Clear();
    
    [DispId(-4)]
    [TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
    System.Collections.IEnumerator GetEnumerator();
    
    /// <summary>
    /// Unlike _JSImages.Remove, Index here is passed by reference as an In/Out VARIANT.
    /// </summary>
    [DispId(1610809355)]
    void Remove([MarshalAs(UnmanagedType.Struct), In(), Out()] ref Object Index);
  }
  
  /// <summary>
  /// A single item inside a button group; ItemClick hands one of these to event handlers.
  /// </summary>
  [ComImport()]
  [Guid("E5B0E872-65F0-11D2-ACBA-0080ADA85544")]
  [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
  public interface JSGroupItem
  {
    /// <summary>
    /// The getter and setter share one DispId, which is how IDispatch addresses both halves of a
    /// property.
    /// </summary>
    [DispId(1745027072)]
    string Caption { [return: MarshalAs(UnmanagedType.BStr)] [DispId(1745027072)] get; [param: MarshalAs(UnmanagedType.BStr), In()] [DispId(1745027072)] set; }
    
    [DispId(1745027073)]
    string Key { [return: MarshalAs(UnmanagedType.BStr)] [DispId(1745027073)] get; [param: MarshalAs(UnmanagedType.BStr), In()] [DispId(1745027073)] set; }
  }
  
  /// <summary>
  /// A group of items shown under one header; GroupClick passes one of these.
  /// </summary>
  [ComImport()]
  [Guid("E5B0E874-65F0-11D2-ACBA-0080ADA85544")]
  [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
  public interface JSButtonGroup
  {
    [DispId(1745027072)]
    string Caption { [return: MarshalAs(UnmanagedType.BStr)] [DispId(1745027072)] get; [param: MarshalAs(UnmanagedType.BStr), In()] [DispId(1745027072)] set; }
    
    [DispId(1745027073)]
    string Key { [return: MarshalAs(UnmanagedType.BStr)] [DispId(1745027073)] get; [param: MarshalAs(UnmanagedType.BStr), In()] [DispId(1745027073)] set; }
    
    /// <summary>
    /// Read-only: callers change the items through the returned collection rather than replacing
    /// it.
    /// </summary>
    [DispId(1745027074)]
    JSGroupItems GroupItems { [return: MarshalAs(UnmanagedType.Interface)] [DispId(1745027074)] get; }
  }
  
  /// <summary>
  /// Has no members of its own; it only serves as the typed result of _JSImages.Add.
  /// </summary>
  [ComImport()]
  [Guid("E5B0E876-65F0-11D2-ACBA-0080ADA85544")]
  [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
  public interface JSImage
  {
  }
  
  /// <summary>
  /// The CoClass attribute makes `new JSButtonGroups()` create JSButtonGroupsClass.
  /// </summary>
  [ComImport()]
  [Guid("E5B0E86C-65F0-11D2-ACBA-0080ADA85544")]
  [CoClass(typeof(JSButtonGroupsClass))]
  public interface JSButtonGroups : _JSButtonGroups
  {
  }
  
  /// <summary>
  /// Shares its GUID with _JSGroupItems, so a cast to either interface asks COM for the same
  /// interface.
  /// </summary>
  [ComImport()]
  [Guid("E5B0E86A-65F0-11D2-ACBA-0080ADA85544")]
  [CoClass(typeof(JSGroupItemsClass))]
  public interface JSGroupItems : _JSGroupItems
  {
  }
  
  [ComImport()]
  [Guid("E5B0E878-65F0-11D2-ACBA-0080ADA85544")]
  [CoClass(typeof(JSImagesClass))]
  public interface JSImages : _JSImages
  {
  }
  
  /// <summary>
  /// ComEventInterface links the __ButtonBar source interface to __ButtonBar_EventProvider, which
  /// the runtime uses to subscribe to the control's connection point.
  /// </summary>
  [ComVisible(false)]
  [ComEventInterface(typeof(__ButtonBar), typeof(__ButtonBar_EventProvider))]
  [TypeLibType(TypeLibTypeFlags.FHidden)]
  public interface __ButtonBar_Event
  {
    /// <summary>
    /// Each add_/remove_ pair is what a C# `+=` or `-=` on the matching event compiles to; the
    /// delegate must match the event signature.
    /// </summary>
    void add_ItemClick(__ButtonBar_ItemClickEventHandler CalviDex_ItemClickEvent);
    
    void remove_ItemClick(__ButtonBar_ItemClickEventHandler CalviDex_ItemClickEvent);
    
    void add_GroupClick(__ButtonBar_GroupClickEventHandler CalviDex_GroupClickEvent);
    
    void remove_GroupClick(__ButtonBar_GroupClickEventHandler CalviDex_GroupClickEvent);
    
    void add_Click(__ButtonBar_ClickEventHandler CalviDex_ClickEvent);
    
    void remove_Click(__ButtonBar_ClickEventHandler CalviDex_ClickEvent);
    
    void add_DblClick(__ButtonBar_DblClickEventHandler CalviDex_DblClickEvent);
    
    void remove_DblClick(__ButtonBar_DblClickEventHandler CalviDex_DblClickEvent);
    
    void add_MouseDown(__ButtonBar_MouseDownEventHandler CalviDex_MouseDownEvent);
    
    void remove_MouseDown(__ButtonBar_MouseDownEventHandler CalviDex_MouseDownEvent);
    
    void add_MouseMove(__ButtonBar_MouseMoveEventHandler CalviDex_MouseMoveEvent);
    
    void remove_MouseMove(__ButtonBar_MouseMoveEventHandler CalviDex_MouseMoveEvent);
    
    void add_MouseUp(__ButtonBar_MouseUpEventHandler CalviDex_MouseUpEvent);
    
    void remove_MouseUp(__ButtonBar_MouseUpEventHandler CalviDex_MouseUpEvent);
  }
  
  /// <summary>
  /// Joins the method interface and the event interface, so one reference can both call the control
  /// and subscribe to it. `new ButtonBar()` creates ButtonBarClass.
  /// </summary>
  [ComImport()]
  [Guid("E5B0E87D-65F0-11D2-ACBA-0080ADA85544")]
  [CoClass(typeof(ButtonBarClass))]
  public interface ButtonBar : _ButtonBar, __ButtonBar_Event
  {
  }
  
  /// <summary>
  /// The delegates copy the __ButtonBar signatures exactly, including the marshaling, so the event
  /// provider can forward each call unchanged.
  /// </summary>
  [ComVisible(false)]
  public delegate void __ButtonBar_ItemClickEventHandler([MarshalAs(UnmanagedType.Interface), In()] JSGroupItem Item);
  
  [ComVisible(false)]
  public delegate void __ButtonBar_GroupClickEventHandler([MarshalAs(UnmanagedType.Interface), In()] JSButtonGroup ButtonGroup);
  
  [ComVisible(false)]
  public delegate void __ButtonBar_ClickEventHandler();
  
  [ComVisible(false)]
  public delegate void __ButtonBar_DblClickEventHandler();
  
  /// <summary>
  /// The parameters are by reference, like the source event, so a handler's changes flow back to
  /// the control.
  /// </summary>
  [ComVisible(false)]
  public delegate void __ButtonBar_MouseDownEventHandler([In(), Out()] ref short Button, [In(), Out()] ref short Shift, [In(), Out()] ref float X, [In(), Out()] ref float Y);
  
  [ComVisible(false)]
  public delegate void __ButtonBar_MouseMoveEventHandler([In(), Out()] ref short Button, [In(), Out()] ref short Shift, [In(), Out()] ref float X, [In(), Out()] ref float Y);
  
  [ComVisible(false)]
  public delegate void __ButtonBar_MouseUpEventHandler([In(), Out()] ref short Button, [In(), Out()] ref short Shift, [In(), Out()] ref float X, [In(), Out()] ref float Y);
  #pragma warning restore 1591
}
