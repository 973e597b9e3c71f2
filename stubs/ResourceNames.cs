// STAND-IN: the real name table of 002_QuanoZa's ImageResources is hidden in the first commit and
// is not decoded here. This class only lets the part build; any call throws.
namespace pC7Cj4RPR649FqiZUw
{
	internal static class ttKYNotLnmAxwewgRe
	{
		internal static string awR6cZaanV(int index)
		{
			throw new global::System.NotSupportedException("The hidden resource name table is not available; name " + index + " can't be resolved.");
		}
	}
}
