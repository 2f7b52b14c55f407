/*
 * Builds one aiCombat and prints one result from each public rule for a Veteran crew; every rule
 * rolls new dice, so the output changes from run to run.
 */
using System;
using AICore_Combat;

namespace CombatExample
{
	/// <summary>Calls each public rule of aiCombat once, for a Veteran crew, and prints what it returns.</summary>
	internal static class Program
	{
		private static void Main()
		{
			var combat = new aiCombat();
			var grade = aiCombat.CrewGrade.Veteran;
			Console.WriteLine("Initiative (Veteran): " + combat.Initiative(grade));
			// Agg above Will makes Veteran's +5 count for the roll, and two conditions add 5 more,
			// so 1d100+10 must beat the threshold of 50.
			Console.WriteLine("Surrender check (Agg 60, Will 40, 2 conditions): " + combat.SurrenderCheck(60, 40, grade, 2));
			Console.WriteLine("Recover control: " + combat.RecoverControl(grade));
			Console.WriteLine("Base to-hit (range 4, Class III): " + combat.GetBaseToHit(4, aiCombat.WeaponClass.ClassIII));
			Console.WriteLine("Critical hit: " + combat.CriticalHit());
			Console.WriteLine("Lock-on (signature 60, resolution 10, ECM 20, ECCM 5, acquisition 10, active, no planetary zone): "
				+ combat.LockOn(60, 10, 20, 5, 10, grade, true, aiCombat.PlanetaryZone.None));
			Console.WriteLine("Damage control (damaged, team available): " + combat.DamageControl(aiCombat.DamageLevel.Damaged, grade, true, 0));
			// A Standard plant melts down on 50 or less, and the jettison then needs 9 or more on
			// the d10.
			Console.WriteLine("Power-plant meltdown (Standard, disabled, team available): "
				+ combat.PPMeltdown(grade, aiCombat.DamageLevel.Disabled, aiCombat.PowerPlantGeneration.Standard, true));
			Console.WriteLine("Damage allocation (column 1): " + combat.DetermineDAC(1));
		}
	}
}
