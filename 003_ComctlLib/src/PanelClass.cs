/*
 * Wraps a COM status bar panel. Its one member here assigns a picture by value through dispatch id
 * 9, and the runtime passes the call on to the COM object.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ComctlLib
{
	[Guid("0713E89F-850A-101B-AFC0-4210102A8DA7")]
	[ComImport]
	[DefaultMember("_ObjectDefault")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	public class PanelClass : IPanel, Panel
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(9)]
		public virtual extern void let_Picture([In, MarshalAs(UnmanagedType.Interface), ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp ppPicture);
	}
}
