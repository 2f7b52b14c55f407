namespace AICore_General.My
{
	/// <summary>Visual Basic's My.Computer, which jarvis asks whether the network is up.</summary>
	internal static class MyProject
	{
		private static readonly global::Microsoft.VisualBasic.Devices.Computer _computer = new global::Microsoft.VisualBasic.Devices.Computer();

		internal static global::Microsoft.VisualBasic.Devices.Computer Computer
		{
			get { return _computer; }
		}
	}
}
