using System.Linq;
using AICore_Combat;
using Xunit;

namespace AICoreGeneral.Tests
{
	public class CombatTests
	{
		private readonly aiCombat _combat = new aiCombat();

		private static int Count(int times, System.Func<bool> rule)
		{
			return Enumerable.Range(0, times).Count(_ => rule());
		}

		[Fact]
		public void DamageAllocationCoversEveryRollOfEachColumn()
		{
			// commandNet is both the result of a roll of 2 (1 in 100) and the value of an unlisted
			// roll, so a gap in a column's table shows as far more commandNet results.
			int commandNet = Count(20000, () => _combat.DetermineDAC(1) == aiCombat.damageResult.commandNet);
			Assert.InRange(commandNet, 100, 400);
			Assert.Contains(aiCombat.damageResult.Radiators, Enumerable.Range(0, 2000).Select(_ => _combat.DetermineDAC(1)));
		}

		[Fact]
		public void BaseToHitFollowsTheRangeBands()
		{
			Assert.Equal(95, _combat.GetBaseToHit(0, aiCombat.WeaponClass.ClassI));
			Assert.Equal(92, _combat.GetBaseToHit(4, aiCombat.WeaponClass.ClassIII));
			Assert.Equal(0, _combat.GetBaseToHit(-1, aiCombat.WeaponClass.ClassI));
			Assert.Equal(0, _combat.GetBaseToHit(4, (aiCombat.WeaponClass)9));
		}

		[Fact]
		public void CrewGradeShiftsRecoveryInitiativeAndDamageControl()
		{
			int elite = Count(10000, () => _combat.RecoverControl(aiCombat.CrewGrade.Elite));
			int green = Count(10000, () => _combat.RecoverControl(aiCombat.CrewGrade.Green));
			Assert.InRange(elite, 4200, 4800);
			Assert.InRange(green, 800, 1200);
			var initiative = Enumerable.Range(0, 2000).Select(_ => _combat.Initiative(aiCombat.CrewGrade.Green)).ToList();
			Assert.Equal(4, initiative.Min());
			Assert.Equal(13, initiative.Max());
			// Damaged (-3) with a Green crew (-3) can never reach 11 without a team.
			Assert.Equal(0, Count(2000, () => _combat.DamageControl(aiCombat.DamageLevel.Damaged, aiCombat.CrewGrade.Green, false, 0)));
			Assert.Equal(aiCombat.JettisonResult.NoMeltdown, _combat.PPMeltdown(aiCombat.CrewGrade.Elite, aiCombat.DamageLevel.Damaged, (aiCombat.PowerPlantGeneration)9, true));
		}
	}
}
