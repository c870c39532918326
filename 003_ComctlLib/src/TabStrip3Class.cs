/*
 * Wraps a licensed, hidden tab strip ActiveX control. It has the same members and dispatch ids as
 * TabStrip2Class but its own Guid. Its image list, selected item and mouse icon setters assign by
 * value. Events reach .NET through ITabStripEvents.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ComctlLib
{
	[ComImport]
	[Guid("703EAF2B-FD9F-41BC-BB81-6C6757A46E5E")]
	[ComSourceInterfaces("ComctlLib.ITabStripEvents\0\0")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FControl)]
	[ClassInterface(ClassInterfaceType.None)]
	public class TabStrip3Class : ITabStrip, TabStrip3, ITabStripEvents_Event
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(5)]
		public virtual extern void let_MouseIcon([In, MarshalAs(UnmanagedType.Interface), ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp ppMouseIcon);

		/// <summary>
		/// Any object marshalled as IDispatch is accepted here. Managed code does not check that it
		/// is an image list.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(13)]
		public virtual extern void let_ImageList([In, MarshalAs(UnmanagedType.IDispatch)] object ppImageList);

		/// <summary>
		/// The new selection is a VARIANT passed by reference through dispatch id 15, so a variable
		/// must be supplied.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(15)]
		public virtual extern void let_SelectedItem([In, MarshalAs(UnmanagedType.Struct)] ref object ppSelectedItem);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-550)]
		public virtual extern void Refresh();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1552)]
		public virtual extern void OLEDrag();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-552)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void AboutBox();
	}
}
