// STAND-IN: the real name table of QuanoZa's ImageResources is hidden in the first commit and
// is not decoded here. This class only lets the part build; any call throws.
namespace Resources
{
	internal static class ResourceNames
	{
		internal static string Get(int index)
		{
			throw new global::System.NotSupportedException("The hidden resource name table is not available; name " + index + " can't be resolved.");
		}
	}
}
