/*
 * Wraps a licensed, hidden slider ActiveX control. It has the same members and dispatch ids as
 * SliderClass but its own Guid. Events come back through ISliderEvents. "_Value" is its default
 * member for late-bound access.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ComctlLib
{
	[ComImport]
	[Guid("2B577565-36F7-4351-B2E7-DAFC75E9D72A")]
	[ComSourceInterfaces("ComctlLib.ISliderEvents\0\0")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FControl)]
	[ClassInterface(ClassInterfaceType.None)]
	[DefaultMember("_Value")]
	public class Slider2Class : ISlider, Slider2, ISliderEvents_Event
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(12)]
		public virtual extern void let_MouseIcon([In, MarshalAs(UnmanagedType.Interface), ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp ppMouseIcon);

		/// <summary>
		/// Because of PreserveSig, a failing HRESULT from Refresh, ClearSel, DoClick or AboutBox is
		/// not raised as an exception. let_MouseIcon and OLEDrag do not have it, so on failure they
		/// throw a COMException.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(-550)]
		public virtual extern void Refresh();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(14)]
		public virtual extern void ClearSel();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(-551)]
		public virtual extern void DoClick();

		/// <summary>
		/// OLEDrag, like the same member on the progress bar, status bar and tab strip classes,
		/// uses dispatch id 1552.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1552)]
		public virtual extern void OLEDrag();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(-552)]
		public virtual extern void AboutBox();
	}
}
