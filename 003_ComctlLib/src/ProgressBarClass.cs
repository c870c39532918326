/*
 * Wraps a licensed progress bar ActiveX control, created from its Guid. Its calls go to the
 * control by dispatch id, and its events come back through the IProgressBarEvents source
 * interface.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ComctlLib
{
	[ComImport]
	[Guid("0713E8D2-850A-101B-AFC0-4210102A8DA7")]
	[ComSourceInterfaces("ComctlLib.IProgressBarEvents\0\0")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
	[ClassInterface(ClassInterfaceType.None)]
	[DefaultMember("ControlDefault")]
	public class ProgressBarClass : IProgressBar, ProgressBar, IProgressBarEvents_Event
	{
		/// <summary>
		/// The picture is passed as a stdole IPictureDisp pointer and assigned by value, the let
		/// form of the property put.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(4)]
		public virtual extern void let_MouseIcon([In, MarshalAs(UnmanagedType.Interface), ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp ppPictureDisp);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1552)]
		public virtual extern void OLEDrag();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(-552)]
		public virtual extern void AboutBox();
	}
}
