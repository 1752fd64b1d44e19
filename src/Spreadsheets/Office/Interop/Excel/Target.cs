/*
 * Declares a COM-imported interface with three read-only properties, all typed orksheets; every
 * getter is marked InternalCall and has no managed body.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Spreadsheets.Office.Interop.Excel
{
	[ComImport]
	[Guid("000214F6-0000-0000-C000-000000000046")]
	public interface Target
	{
		orksheets Controls
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
		}

		orksheets Options
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
		}

		orksheets set_Format
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
		}
	}
}
