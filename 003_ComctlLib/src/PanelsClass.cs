/*
 * Wraps a COM collection of status bar panels, created from its Guid, with each call passed to the
 * COM object by dispatch id. Add appends a panel. get_Item and set_Item read or replace one.
 * Remove and Clear take panels out. GetEnumerator lets foreach walk the panels.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ComctlLib
{
	[Guid("0713E89E-850A-101B-AFC0-4210102A8DA7")]
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	public class PanelsClass : IPanels, Panels, IEnumerable
	{
		/// <summary>
		/// Index, key, text, style and picture are each an optional VARIANT. The new Panel is
		/// returned as a COM interface.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(2)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Panel Add(
			[In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Index,
			[In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Key,
			[In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Text,
			[In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Style,
			[In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Picture);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(3)]
		public virtual extern void Clear();

		/// <summary>
		/// get_Item and set_Item both use dispatch id 4, as the get and put halves of one indexed
		/// member.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(4)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Panel get_Item([In, MarshalAs(UnmanagedType.Struct)] ref object Index);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(4)]
		public virtual extern void set_Item([In, MarshalAs(UnmanagedType.Struct)] ref object Index, [In, MarshalAs(UnmanagedType.Interface)] Panel ppPanel);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(5)]
		public virtual extern void Remove([In, MarshalAs(UnmanagedType.Struct)] ref object Index);

		/// <summary>
		/// The member is hidden from type-library browsers but is still the one foreach calls. Its
		/// COM enumerator is wrapped as a .NET IEnumerator.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		public virtual extern IEnumerator GetEnumerator();
	}
}
