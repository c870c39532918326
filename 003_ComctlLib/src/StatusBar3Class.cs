/*
 * Wraps another licensed, hidden status bar ActiveX control. It has the same members and dispatch
 * ids as StatusBarClass but its own Guid. Its events reach .NET through IStatusBarEvents.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ComctlLib
{
	[ComImport]
	[Guid("962F28D6-107D-47A5-9515-2864454CFDD1")]
	[ComSourceInterfaces("ComctlLib.IStatusBarEvents\0\0")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FControl)]
	[ClassInterface(ClassInterfaceType.None)]
	public class StatusBar3Class : IStatusBar, StatusBar3, IStatusBarEvents_Event
	{
		/// <summary>
		/// The mouse icon goes across as an IPictureDisp and is assigned by value, not by
		/// reference.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(5)]
		public virtual extern void let_MouseIcon([In, MarshalAs(UnmanagedType.Interface), ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp ppMouseIcon);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-550)]
		public virtual extern void Refresh();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1552)]
		public virtual extern void OLEDrag();

		/// <summary>
		/// AboutBox is hidden from type-library browsers but can still be called through dispatch
		/// id -552.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(-552)]
		public virtual extern void AboutBox();
	}
}
