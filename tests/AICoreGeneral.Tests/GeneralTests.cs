/*
 * Checks that aiDice totals stay within and reach their bounds, and that WriteLog routes each line
 * to its log's file.
 */
using System;
using System.IO;
using AICore_General;
using Xunit;

namespace AICoreGeneral.Tests
{
	public class GeneralTests
	{
		[Fact]
		public void DiceRollStaysWithinTheSetsRange()
		{
			// 3d6+2 spans 3+2=5 to 18+2=20; each bound has a 1 in 216 chance per roll, so 5000
			// rolls surely show both.
			var dice = new aiDice(NumSides: 6, NumDice: 3, AddTo: 2);
			bool sawLow = false, sawHigh = false;
			for (int i = 0; i < 5000; i++)
			{
				int roll = dice.Roll();
				Assert.InRange(roll, 5, 20);
				sawLow |= roll == 5;
				sawHigh |= roll == 20;
			}
			Assert.True(sawLow && sawHigh);
		}

		[Fact]
		public void WriteLogAppendsToTheFileOfEachSpelling()
		{
			string old = aiGlobals.sLogPath;
			aiGlobals.sLogPath = Path.Combine(Path.GetTempPath(), "ailog" + Guid.NewGuid().ToString("N"));
			try
			{
				aiUtilities.WriteLog("first", aiUtilities.logFiles.ErrorsLog, aiUtilities.logLevel.Error, "test");
				aiUtilities.WriteLog("second", aiUtilities.logFiles.ErrorsLog);
				aiUtilities.WriteLog("third");
				string[] errors = File.ReadAllLines(Path.Combine(aiGlobals.sLogPath, "Errors.log"));
				// The third call defaults to SystemLog, so Errors.log holds two lines.
				Assert.Equal(2, errors.Length);
				Assert.EndsWith("[Error] test: first", errors[0]);
				Assert.EndsWith("second", errors[1]);
				Assert.EndsWith("third", File.ReadAllText(Path.Combine(aiGlobals.sLogPath, "System.log")).Trim());
			}
			finally
			{
				aiGlobals.sLogPath = old;
			}
		}
	}
}
