/*
 * Wraps a licensed slider ActiveX control, created from its Guid. Each call goes to the control by
 * dispatch id, and its events come back through the ISliderEvents source interface. Late-bound
 * default access resolves to "_Value".
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ComctlLib
{
	[ComImport]
	[Guid("373FF7F0-EB8B-11CD-8820-08002B2F4F5A")]
	[ComSourceInterfaces("ComctlLib.ISliderEvents\0\0")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
	[ClassInterface(ClassInterfaceType.None)]
	[DefaultMember("_Value")]
	public class SliderClass : ISlider, Slider, ISliderEvents_Event
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(12)]
		public virtual extern void let_MouseIcon([In, MarshalAs(UnmanagedType.Interface), ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp ppMouseIcon);

		/// <summary>
		/// With PreserveSig, this method and ClearSel, DoClick and AboutBox ignore a failing
		/// HRESULT instead of throwing. OLEDrag and let_MouseIcon report failure as a COMException.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(-550)]
		public virtual extern void Refresh();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(14)]
		public virtual extern void ClearSel();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(-551)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void DoClick();

		/// <summary>
		/// OLEDrag has no PreserveSig, so an error from the control comes back as an exception.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1552)]
		public virtual extern void OLEDrag();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(-552)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void AboutBox();
	}
}
