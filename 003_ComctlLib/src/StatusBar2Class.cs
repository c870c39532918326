/*
 * Wraps a licensed, hidden status bar ActiveX control. It has the same members and dispatch ids as
 * StatusBarClass but its own Guid. Its events come through IStatusBarEvents.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ComctlLib
{
	[ComImport]
	[Guid("E8F8E80F-02EB-44CC-ABB5-6E5132BA6B24")]
	[ComSourceInterfaces("ComctlLib.IStatusBarEvents\0\0")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FControl)]
	[ClassInterface(ClassInterfaceType.None)]
	public class StatusBar2Class : IStatusBar, StatusBar2, IStatusBarEvents_Event
	{
		/// <summary>
		/// The pointer picture is assigned by value through dispatch id 5. The slider classes use
		/// id 12 for the same setter, so ids can't be copied between classes.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(5)]
		public virtual extern void let_MouseIcon([In, MarshalAs(UnmanagedType.Interface), ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp ppMouseIcon);

		/// <summary>
		/// Refresh uses dispatch id -550, the same id the slider and tab strip classes use for
		/// their Refresh.
		/// </summary>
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
