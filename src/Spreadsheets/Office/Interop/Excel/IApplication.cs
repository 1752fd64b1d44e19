/*
 * Declares a COM-imported interface of read-only properties and a double-keyed indexer; each
 * getter carries MethodImpl(InternalCall) and has no managed body.
 */
namespace Spreadsheets.Office.Interop.Excel
{
	/// <summary>
	/// The Guid gives the interface ID that the runtime uses when it asks a COM object for this
	/// interface.
	/// </summary>
	[System.Runtime.InteropServices.Guid("000208D5-0000-0000-C000-000000000046")]
	[System.Runtime.InteropServices.ComImport()]
	public interface IApplication
	{
		Range Selection
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		redentials avl
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		orksheets Controls
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}

		/// <summary>
		/// IndexerName sets the indexer's metadata name to Credentials instead of the default Item.
		/// </summary>
		[System.Runtime.CompilerServices.IndexerName("Credentials")]
		double this[double index]
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			get;
		}
	}
}
