/*
 * Sets the fixed numeric values that the control classes in this library pass to and get from
 * their COM controls. They cover drag and drop modes and effects, slider orientation, and a status
 * bar's panel alignment, sizing, bevel, content and bar style. Each enum has its own Guid, and the
 * controls read each value as a plain integer, so a value must not be renumbered.
 */
using System;
using System.Runtime.InteropServices;

namespace ComctlLib
{
	[Guid("D8898460-742F-11CF-8AEA-00AA00C00905")]
	public enum OLEDragConstants
	{
		ccOLEDragManual = 0,
		ccOLEDragAutomatic = 1,
	}

	[Guid("D8898461-742F-11CF-8AEA-00AA00C00905")]
	public enum OLEDropConstants
	{
		ccOLEDropNone = 0,
		ccOLEDropManual = 1,
	}

	[Guid("D8898463-742F-11CF-8AEA-00AA00C00905")]
	public enum OLEDropEffectConstants
	{
		ccOLEDropEffectNone = 0,
		ccOLEDropEffectCopy = 1,
		ccOLEDropEffectMove = 2,
		/// <summary>
		/// This value is int.MinValue, the top bit of a 32-bit integer, so it has no bit in common
		/// with copy (1) or move (2).
		/// </summary>
		ccOLEDropEffectScroll = -2147483648,
	}

	[Guid("5E1ED938-3480-11CF-8AA8-00AA00C00905")]
	public enum OrientationConstants
	{
		sldHorizontal = 0,
		sldVertical = 1,
	}

	[Guid("5E1ED933-3480-11CF-8AA8-00AA00C00905")]
	public enum PanelAlignmentConstants
	{
		sbrLeft = 0,
		sbrCenter = 1,
		sbrRight = 2,
	}

	[Guid("5E1ED934-3480-11CF-8AA8-00AA00C00905")]
	public enum PanelAutoSizeConstants
	{
		sbrNoAutoSize = 0,
		sbrSpring = 1,
		sbrContents = 2,
	}

	[Guid("5E1ED935-3480-11CF-8AA8-00AA00C00905")]
	public enum PanelBevelConstants
	{
		sbrNoBevel = 0,
		sbrInset = 1,
		sbrRaised = 2,
	}

	[Guid("5E1ED936-3480-11CF-8AA8-00AA00C00905")]
	public enum PanelStyleConstants
	{
		sbrText = 0,
		sbrCaps = 1,
		sbrNum = 2,
		sbrIns = 3,
		sbrScrl = 4,
		sbrTime = 5,
		sbrDate = 6,
		sbrKana = 7,
	}

	[Guid("5E1ED932-3480-11CF-8AA8-00AA00C00905")]
	public enum SbarStyleConstants
	{
		sbrNormal = 0,
		sbrSimple = 1,
	}
}
