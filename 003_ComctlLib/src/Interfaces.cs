/*
 * Declares types only, with no behavior. Each numbered coclass interface, such as ProgressBar2,
 * StatusBar3 or TabStrip3, adds no members of its own, so it requires the same members as the
 * unnumbered form. Property accessors appear as plain methods with let_, get_ and set_ prefixes,
 * and implementers and callers use them as methods.
 */
using System.Runtime.InteropServices;

namespace ComctlLib
{
	// The interfaces the control classes implement, each holding only the members its classes
	// implement. The coclass interfaces (Nodes, Panel, ProgressBar, ...) join the dispatch
	// interface with the event interface, as the classes list them.

	public interface Node
	{
	}

	public interface INodes
	{
		/// <summary>
		/// With [Optional], a caller may leave out any argument. Passing by ref lets the
		/// implementer change the value the caller passed.
		/// </summary>
		Node Add([Optional] ref object Relative, [Optional] ref object Relationship, [Optional] ref object Key, [Optional] ref object Text, [Optional] ref object Image, [Optional] ref object SelectedImage);
		void Clear();
		/// <summary>
		/// The index is an object passed by ref, in the same way as Remove and set_Item take it.
		/// </summary>
		Node get_Item(ref object Index);
		void set_Item(ref object Index, Node ppNode);
		void Remove(ref object Index);
	}

	public interface Nodes : INodes
	{
	}

	public interface IPanel
	{
		void let_Picture(stdole.IPictureDisp ppPicture);
	}

	public interface Panel : IPanel
	{
	}

	public interface IPanels
	{
		Panel Add([Optional] ref object Index, [Optional] ref object Key, [Optional] ref object Text, [Optional] ref object Style, [Optional] ref object Picture);
		void Clear();
		Panel get_Item(ref object Index);
		void set_Item(ref object Index, Panel ppPanel);
		void Remove(ref object Index);
	}

	public interface Panels : IPanels
	{
	}

	/// <summary>
	/// The event interfaces are empty, so joining one into a coclass interface adds nothing to
	/// implement.
	/// </summary>
	public interface IProgressBarEvents_Event
	{
	}

	public interface IProgressBar
	{
		void let_MouseIcon(stdole.IPictureDisp ppPictureDisp);
		void OLEDrag();
		void AboutBox();
	}

	public interface ProgressBar : IProgressBar, IProgressBarEvents_Event
	{
	}

	public interface ProgressBar2 : IProgressBar, IProgressBarEvents_Event
	{
	}

	public interface ISliderEvents_Event
	{
	}

	public interface ISlider
	{
		void let_MouseIcon(stdole.IPictureDisp ppMouseIcon);
		void Refresh();
		void ClearSel();
		void DoClick();
		void OLEDrag();
		void AboutBox();
	}

	public interface Slider : ISlider, ISliderEvents_Event
	{
	}

	public interface Slider2 : ISlider, ISliderEvents_Event
	{
	}

	public interface IStatusBarEvents_Event
	{
	}

	public interface IStatusBar
	{
		void let_MouseIcon(stdole.IPictureDisp ppMouseIcon);
		void Refresh();
		void OLEDrag();
		void AboutBox();
	}

	public interface StatusBar : IStatusBar, IStatusBarEvents_Event
	{
	}

	public interface StatusBar2 : IStatusBar, IStatusBarEvents_Event
	{
	}

	public interface StatusBar3 : IStatusBar, IStatusBarEvents_Event
	{
	}

	public interface ITabStripEvents_Event
	{
	}

	public interface ITabStrip
	{
		void let_MouseIcon(stdole.IPictureDisp ppMouseIcon);
		void let_ImageList(object ppImageList);
		/// <summary>
		/// Unlike let_ImageList, which takes its object by value, let_SelectedItem takes its object
		/// by ref.
		/// </summary>
		void let_SelectedItem(ref object ppSelectedItem);
		void Refresh();
		void OLEDrag();
		void AboutBox();
	}

	public interface TabStrip2 : ITabStrip, ITabStripEvents_Event
	{
	}

	public interface TabStrip3 : ITabStrip, ITabStripEvents_Event
	{
	}
}
