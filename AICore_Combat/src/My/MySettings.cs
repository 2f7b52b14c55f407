namespace AICore_Combat.My
{
	/// <summary>The part's settings; it declares none, so it holds only the shared instance.</summary>
	internal sealed partial class MySettings : global::System.Configuration.ApplicationSettingsBase
	{
		private static readonly MySettings defaultInstance = (MySettings)Synchronized(new MySettings());

		public static MySettings Default
		{
			get { return defaultInstance; }
		}
	}
}
