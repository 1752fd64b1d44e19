/*
 * Resource class deriving from ResourceBase whose static Culture method assigns its value argument
 * to urceCulture.
 */
using System.Runtime.CompilerServices;

namespace _ERP_SYS.My.Resources
{
	internal sealed class LocalizedResources : global::et_等待翻譯_tim.ResourceBase
	{
		[SpecialName]
		internal static void Culture(object value, global::et_等待翻譯_tim.dMonths months)
		{
			urceCulture = value;
		}
	}
}
