namespace QuanoZa.My
{
	/// <summary>
	/// The part's settings; Default is the one instance that every caller shares.
	/// </summary>
	internal sealed class MySettings : global::System.Configuration.ApplicationSettingsBase
	{
		private static readonly MySettings defaultInstance = (MySettings)Synchronized(new MySettings());

		public static MySettings Default
		{
			get
			{
				return defaultInstance;
			}
		}
	}
}
