/*
 * Wraps a licensed, hidden progress bar ActiveX control. It has the same interfaces and dispatch
 * ids as ProgressBarClass but its own class Guid. Its events reach .NET handlers through the
 * IProgressBarEvents source interface named in ComSourceInterfaces.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ComctlLib
{
	[ComImport]
	[Guid("612685EF-57C8-469F-88AB-E4E0B595C5AB")]
	[ComSourceInterfaces("ComctlLib.IProgressBarEvents\0\0")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FControl)]
	[ClassInterface(ClassInterfaceType.None)]
	[DefaultMember("ControlDefault")]
	public class ProgressBar2Class : IProgressBar, ProgressBar2, IProgressBarEvents_Event
	{
		/// <summary>
		/// The mouse pointer picture is assigned by value, which is the let form of the put, not as
		/// a reference.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(4)]
		public virtual extern void let_MouseIcon([In, MarshalAs(UnmanagedType.Interface), ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp ppPictureDisp);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1552)]
		public virtual extern void OLEDrag();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-552)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void AboutBox();
	}
}
