/*
 * Declares three video quality levels, valued 0, 1 and 2 in declaration order.
 */
namespace YouChoob
{
	internal enum VideoQuality
	{
		Standard,
		Enhanced,
		HighDefintion
	}
}
