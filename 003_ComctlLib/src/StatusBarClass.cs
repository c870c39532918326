/*
 * Wraps a licensed status bar ActiveX control, created from its Guid. Calls are passed on by
 * dispatch id, and its events reach .NET through the IStatusBarEvents source interface.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ComctlLib
{
	[ComImport]
	[Guid("6B7E638F-850A-101B-AFC0-4210102A8DA7")]
	[ComSourceInterfaces("ComctlLib.IStatusBarEvents\0\0")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
	[ClassInterface(ClassInterfaceType.None)]
	public class StatusBarClass : IStatusBar, StatusBar, IStatusBarEvents_Event
	{
		/// <summary>
		/// The pointer picture is an IPictureDisp assigned by value through dispatch id 5.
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
		[DispId(-552)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void AboutBox();
	}
}
