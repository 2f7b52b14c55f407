/*
 * Resolves ship-combat checks by combining caller-supplied ratings and a crew grade with fresh
 * dice rolls from aiDice, returning a pass/fail, a table entry or a text description. The class
 * holds no fields, so its methods share no state and can be called in any order. Crew quality
 * enters through two private lookup tables: GetGradeInit feeds the 1d10 rolls (Initiative and
 * DamageControl), and GetCrewModifier feeds the percentile rolls (SurrenderCheck, RecoverControl
 * and LockOn). PPMeltdown is the one method that calls another public check, using DamageControl
 * to decide whether a failing power plant is jettisoned.
 */
using System;
using System.Linq;
using System.Text;
using AICore_General;




namespace AICore_Combat
{
    public class aiCombat
    {
        /// <summary>
        /// Names the ship systems a damage-allocation roll can hit. Within this class only
        /// DetermineDAC returns these values, and it yields just twelve of them. Because commandNet
        /// is the first member, it is also the default value DetermineDAC returns when no table
        /// entry matches.
        /// </summary>
        public enum damageResult
        {
            commandNet,
            LRS,
            Sensors,
            ECM,
            EWD,
            Commo,
            ScienceInst,
            HEC,
            shipStructure,
            NSpaceEngines,
            FTL,
            Magazine,
            CapitalHP,
            StandardHP,
            PDHP,
            Radiators,
            Shields,
            DCC,
            Power,
            Bridge,
            AuxBridge,
            CIC,
            FlagBridge,
            LifeSupport,
            Shuttlebay,
            Hangar,
            InertialComps
        };

        /// <summary>
        /// Maps a crew grade to a 1d10 adjustment that runs opposite to grade: Green is +3 and
        /// Elite is -4. Initiative uses this value as the dice's AddTo, while DamageControl
        /// subtracts it, so there a better crew gains, for example +4 for Elite. Any grade value
        /// outside the six named ones falls to the default of 0.
        /// </summary>
        private int GetGradeInit(CrewGrade crewGrade)
        {
            switch (crewGrade)
            {
                case CrewGrade.Green:
                    {
                        return 3;
                    }
                case CrewGrade.Poor:
                    {
                        return 1;
                    }
                case CrewGrade.Average:
                    {
                        return 0;
                    }
                case CrewGrade.Veteran:
                    {
                        return -1;
                    }
                case CrewGrade.Crack:
                    {
                        return -2;
                    }
                case CrewGrade.Elite:
                    {
                        return -4;
                    }

                default:
                    {
                        return 0;
                    }
            }
        }

        /// <summary>
        /// Maps a crew grade to a percentile adjustment, from -15 for Green to +20 for Elite, with
        /// Average at 0. The scale is not symmetric: Poor is -5 but Veteran is +5 and Crack +10.
        /// Any unnamed grade value gives 0.
        /// </summary>
        private int GetCrewModifier(CrewGrade crewGrade)
        {
            switch (crewGrade)
            {
                case CrewGrade.Green:
                    {
                        return -15;
                    }
                case CrewGrade.Poor:
                    {
                        return -5;
                    }
                case CrewGrade.Average:
                    {
                        return 0;
                    }
                case CrewGrade.Veteran:
                    {
                        return 5;
                    }
                case CrewGrade.Crack:
                    {
                        return 10;
                    }
                case CrewGrade.Elite:
                    {
                        return 20;
                    }

                default:
                    {
                        return 0;
                    }
            }
        }

        /// <summary>
        /// Rolls one d10 for initiative, using the grade adjustment from GetGradeInit.
        /// </summary>
        public int Initiative(CrewGrade crewGrade)
        {
            // The object initializer runs after the constructor, so the AddTo: 0 passed to the
            // constructor is replaced by the grade adjustment; a Green crew ends up with AddTo 3.
            var aiInit = new aiDice(NumSides: 10, NumDice: 1, AddTo: 0) { AddTo = GetGradeInit(crewGrade) };
            return aiInit.Roll();
        }

        /// <summary>
        /// Decides whether a ship surrenders. A percentile roll with a computed AddTo must come out
        /// above the average of Agg and Will.
        /// </summary>
        public bool SurrenderCheck(int Agg, int Will, CrewGrade crewGrade, int conditionsMet)
        {
            // The decimal cast keeps the halving from truncating. Math.Round on a decimal rounds a
            // midpoint to the even neighbour, so 105 / 2 = 52.5 gives 52, while 107 / 2 = 53.5
            // gives 54.
            int intSurrenderConst = (int)Math.Round((decimal)(Agg + Will) / 2);
            var surrenderCheck = new aiDice(NumSides: 100, NumDice: 1, AddTo: 0);
            int intModifier = 0;
            // The crew modifier takes its sign from whether Agg exceeds Will. When the two are
            // equal, the negated modifier is used. For a Veteran crew with Agg 60 and Will 40, the
            // modifier is +5; with the values swapped, it is -5.
            if (Agg > Will)
                intModifier = GetCrewModifier(crewGrade);
            else if (Agg <= Will)
                intModifier = 0 - GetCrewModifier(crewGrade);

            // Each condition met beyond the first adds 5, and zero conditions takes 5 away.
            // Continuing the Veteran example with 3 conditions: 5 + (3 - 1) * 5 = 15 is set as
            // AddTo against a target of 50.
            intModifier += ((conditionsMet - 1) * 5);
            surrenderCheck.AddTo = intModifier;

            // The comparison is strict, so a result exactly equal to the target does not
            // surrender.
            if (surrenderCheck.Roll() > intSurrenderConst)
                return true;
            else
                return false;
        }

        /// <summary>
        /// Percentile check to regain control of the ship, passed by rolling at or under a target
        /// set by crew grade.
        /// </summary>
        public bool RecoverControl(CrewGrade crewGrade)
        {
            var recoverControl = new aiDice(NumSides: 100, NumDice: 1, AddTo: 0);
            // The base 25 moves with the crew modifier, giving a target of 10 for Green, 25 for
            // Average and 45 for Elite.
            int intRCTarget = 25 + GetCrewModifier(crewGrade);

            if (recoverControl.Roll() <= intRCTarget)
                return true;
            else
                return false;
        }
        /// <summary>
        /// Crew quality from worst to best. The lookups match on the named members, so any cast
        /// integer outside 0 to 5 takes their default branches.
        /// </summary>
        public enum CrewGrade
        {
            Green = 0,
            Poor = 1,
            Average = 2,
            Veteran = 3,
            Crack = 4,
            Elite = 5
        }

        public enum WeaponClass
        {
            ClassI = 1,
            ClassII = 2,
            ClassIII = 3,
            ClassIV = 4,
            ClassV = 5,
            ClassVI = 6
        }

        public int GetBaseToHit(int range, WeaponClass wpnClass)
        {
            switch (range)
            {
                // Point blank range
                case 0:
                    {
                        switch (wpnClass)
                        {
                            case WeaponClass.ClassI:
                                {
                                    return 95;
                                }
                            case WeaponClass.ClassII:
                                {
                                    return 95;
                                }
                            case WeaponClass.ClassIII:
                                {
                                    return 95;
                                }
                            case WeaponClass.ClassIV:
                                {
                                    return 95;
                                }
                            case WeaponClass.ClassV:
                                {
                                    return 95;
                                }
                            case WeaponClass.ClassVI:
                                {
                                    return 95;
                                }
                        }

                        // This break and the matching ones in later bands are reached only when
                        // wpnClass is none of the six named classes; control then falls through to
                        // the final return of 0.
                        break;
                    }
                // The ranges are inclusive at both ends, so the bands meet without gaps or
                // overlaps.
                case >= 1 and <= 2:
                    {
                        switch (wpnClass)
                        {
                            case WeaponClass.ClassI:
                                {
                                    return 95;
                                }
                            case WeaponClass.ClassII:
                                {
                                    return 95;
                                }
                            case WeaponClass.ClassIII:
                                {
                                    return 95;
                                }
                            case WeaponClass.ClassIV:
                                {
                                    return 90;
                                }
                            case WeaponClass.ClassV:
                                {
                                    return 88;
                                }
                            case WeaponClass.ClassVI:
                                {
                                    return 86;
                                }
                        }

                        break;
                    }
                case >= 3 and <= 5:
                    {
                        switch (wpnClass)
                        {
                            case WeaponClass.ClassI:
                                {
                                    return 95;
                                }
                            case WeaponClass.ClassII:
                                {
                                    return 94;
                                }
                            case WeaponClass.ClassIII:
                                {
                                    return 92;
                                }
                            case WeaponClass.ClassIV:
                                {
                                    return 80;
                                }
                            case WeaponClass.ClassV:
                                {
                                    return 76;
                                }
                            case WeaponClass.ClassVI:
                                {
                                    return 72;
                                }
                        }

                        break;
                    }
                case >= 6 and <= 10:
                    {
                        switch (wpnClass)
                        {
                            case WeaponClass.ClassI:
                                {
                                    return 90;
                                }
                            case WeaponClass.ClassII:
                                {
                                    return 88;
                                }
                            case WeaponClass.ClassIII:
                                {
                                    return 84;
                                }
                            case WeaponClass.ClassIV:
                                {
                                    return 70;
                                }
                            case WeaponClass.ClassV:
                                {
                                    return 64;
                                }
                            case WeaponClass.ClassVI:
                                {
                                    return 58;
                                }
                        }

                        break;
                    }
                case >= 11 and <= 15:
                    {
                        switch (wpnClass)
                        {
                            case WeaponClass.ClassI:
                                {
                                    return 85;
                                }
                            case WeaponClass.ClassII:
                                {
                                    return 82;
                                }
                            case WeaponClass.ClassIII:
                                {
                                    return 76;
                                }
                            case WeaponClass.ClassIV:
                                {
                                    return 60;
                                }
                            case WeaponClass.ClassV:
                                {
                                    return 52;
                                }
                            case WeaponClass.ClassVI:
                                {
                                    return 44;
                                }
                        }

                        break;
                    }
                // From this band on, the lower classes return 0, which marks them as unable to hit
                // at this distance; the higher classes still have a chance.
                case >= 16 and <= 25:
                    {
                        switch (wpnClass)
                        {
                            case WeaponClass.ClassI:
                                {
                                    return 0;
                                }
                            case WeaponClass.ClassII:
                                {
                                    return 0;
                                }
                            case WeaponClass.ClassIII:
                                {
                                    return 0;
                                }
                            case WeaponClass.ClassIV:
                                {
                                    return 50;
                                }
                            case WeaponClass.ClassV:
                                {
                                    return 40;
                                }
                            case WeaponClass.ClassVI:
                                {
                                    return 30;
                                }
                        }

                        break;
                    }
                case >= 26 and <= 35:
                    {
                        switch (wpnClass)
                        {
                            case WeaponClass.ClassI:
                                {
                                    return 0;
                                }
                            case WeaponClass.ClassII:
                                {
                                    return 0;
                                }
                            case WeaponClass.ClassIII:
                                {
                                    return 0;
                                }
                            case WeaponClass.ClassIV:
                                {
                                    return 0;
                                }
                            case WeaponClass.ClassV:
                                {
                                    return 28;
                                }
                            case WeaponClass.ClassVI:
                                {
                                    return 16;
                                }
                        }

                        break;
                    }
                // Catches both negative ranges and anything beyond 35, so a negative range is
                // treated as extreme range, not point blank.
                default:
                    {
                        switch (wpnClass)
                        {
                            case WeaponClass.ClassI:
                                {
                                    return 0;
                                }
                            case WeaponClass.ClassII:
                                {
                                    return 0;
                                }
                            case WeaponClass.ClassIII:
                                {
                                    return 0;
                                }
                            case WeaponClass.ClassIV:
                                {
                                    return 0;
                                }
                            case WeaponClass.ClassV:
                                {
                                    return 0;
                                }
                            case WeaponClass.ClassVI:
                                {
                                    return 2;
                                }
                        }

                        break;
                    }
            }

            // Reached only for an unnamed weapon class, giving no chance to hit.
            return 0;
        }

        /// <summary>
        /// Rolls one d10 and returns the text of the matching critical-hit effect. Faces 2, 5 and 6
        /// roll a further d10 to size their effect. Any result outside 1 to 10 matches no case and
        /// returns an empty string.
        /// </summary>
        public string CriticalHit()
        {
            var critTable = new aiDice(NumSides: 10, NumDice: 1, AddTo: 0);
            var strCritReturn = new StringBuilder();
            switch (critTable.Roll())
            {
                case 1:
                    {
                        strCritReturn.Append("IFF Transponder out of commission for 3 turns. Friendly indirect fire weapons may target the ship (50% chance).");
                        break;
                    }

                case 2:
                    {
                        var aiSensCrit = new aiDice(NumSides: 10, NumDice: 1, AddTo: 0);
                        strCritReturn.AppendFormat("Sensors erratic. Lose {0} channels for 3 turns.", aiSensCrit.Roll());
                        break;
                    }

                case 3:
                    {
                        strCritReturn.Append("Life Support erratic. Roll 1d10 for the next 3 turns. 6+ Life support is out. ");
                        break;
                    }

                case 4:
                    {
                        strCritReturn.Append("Compensators erratic. Roll 1d10 for the next 3 turns. 6+ decrease Comp rating by 1. ");
                        break;
                    }

                case 5:
                    {
                        var aiShieldFlares = new aiDice(NumSides: 10, NumDice: 1, AddTo: 0);
                        strCritReturn.AppendFormat("Shield Flare. Increase signature by {0}m for the next 3 turns. ", aiShieldFlares.Roll());
                        break;
                    }

                case 6:
                    {
                        var aiDriveErratic = new aiDice(NumSides: 10, NumDice: 1, AddTo: 0);
                        // The extra d10 is mapped to (roll + 1) / 2 in floating point, so 1 gives
                        // 1, 4 gives 2.5 and 10 gives 5.5. The number is formatted with the
                        // current culture, and fractional values are not rounded.
                        strCritReturn.AppendFormat("Drive erratic. Lose {0} Thrust for 3 turns. Minimum 1 Thrust.", (double)(aiDriveErratic.Roll() + 1) / 2);
                        break;
                    }

                case 7:
                    {
                        strCritReturn.Append("Power Surge. Firing computers running locally. Reduce effective grade by 1 for 3 turns.");
                        break;
                    }

                case 8:
                    {
                        strCritReturn.Append("EM Flare. Take 5 pts additional EM damage.");
                        break;
                    }

                case 9:
                    {
                        strCritReturn.Append("Thermal Flare. Take 5 pts additional Thermal damage.");
                        break;
                    }

                case 10:
                    {
                        strCritReturn.Append("Kinetic Flare. Take 5 pts additional Kinetic damage.");
                        break;
                    }
            }

            return strCritReturn.ToString();
        }

        /// <summary>
        /// Planetary zone of the target. LockOn reduces the target's signature inside zones A and
        /// B.
        /// </summary>
        public enum PlanetaryZone
        {
            None = 0,
            ZoneA = 1,
            ZoneB = 2
        }

        /// <summary>
        /// Percentile sensor-lock check. The target is built from the target's signature, less the
        /// sensor resolution and the net ECM, plus acquisition and the crew modifier, and a passive
        /// attempt loses 25 more. For example, signature 60, resolution 20, ECM 15 against ECCM 5
        /// gives net ECM 10; add acquisition 10 and a Veteran +5 for a target of 45, or 20 when
        /// passive. The lock succeeds if the roll is under that target.
        /// </summary>
        public bool LockOn(int Signature, int Resolution, int ECM, int ECCM, int Acquisition, CrewGrade crewGrade, bool Active, PlanetaryZone Zone)
        {
            int intLockValue = default;
            switch (Zone)
            {
                case PlanetaryZone.None:
                    {
                        break;
                    }

                case PlanetaryZone.ZoneA:
                    {
                        // Math.Round on a double also rounds midpoints to even, so a signature of
                        // 25 in zone A becomes 12, not 13. Signature is a value parameter, so the
                        // caller's variable is unchanged.
                        Signature = (int)Math.Round(Signature * 0.5);
                        break;
                    }

                case PlanetaryZone.ZoneB:
                    {
                        Signature = (int)Math.Round(Signature * 0.1);
                        break;
                    }
            }

            // ECCM can only cancel ECM. Surplus ECCM is clamped away here and never raises the
            // lock value.
            ECM = ECM - ECCM;
            if (ECM < 0)
                ECM = 0;
            intLockValue = Signature - Resolution - ECM + Acquisition + GetCrewModifier(crewGrade);

            // An attempt that is not active takes a flat 25-point penalty, applied after all other
            // terms.
            if (!Active)
                intLockValue = intLockValue - 25;

            var lockAttempt = new aiDice(NumSides: 100, NumDice: 1, AddTo: 0);
            // Strict comparison: a roll equal to the lock value fails. A lock value of zero or
            // below cannot succeed unless Roll can return less than it.
            if (lockAttempt.Roll() < intLockValue)
                return true;
            else
                return false;
        }

        /// <summary>
        /// The member values are used directly as modifiers: DamageControl casts the level to int,
        /// so Disabled adds -1 and Damaged adds -3.
        /// </summary>
        public enum DamageLevel
        {
            Disabled = -1,
            Damaged = -3
        }

        /// <summary>
        /// Single d10 repair check. The AddTo is the damage level, less the GetGradeInit value,
        /// plus miscMod. The pass mark is 7 when a damage-control team is available and 11 without
        /// one.
        /// </summary>
        public bool DamageControl(DamageLevel dmgLevel, CrewGrade crewGrade, bool dcAvail, int miscMod)
        {
            var dcRoll = new aiDice(NumSides: 10, NumDice: 1, AddTo: 0);

            // Subtracting GetGradeInit turns its grade scale into a bonus for better crews.
            // Damaged (-3) with a Veteran crew (-1) gives -3 - (-1) = -2; with an Elite crew (-4)
            // it gives +1.
            int intModifier = (int)dmgLevel - GetGradeInit(crewGrade);
            dcRoll.AddTo = intModifier + miscMod;
            // Each branch makes its own Roll call, and only one branch runs, so the dice are
            // rolled once per check.
            if (dcAvail)
            {
                if (dcRoll.Roll() >= 7)
                    return true;
                else
                    return false;
            }
            else
            {
                if (dcRoll.Roll() >= 11)
                    return true;
                else
                    return false;
            }
        }

        /// <summary>
        /// Outcome of a power-plant failure: meltdown with or without jettison, or no meltdown.
        /// </summary>
        public enum JettisonResult
        {
            MeltdownNoJettison = 0,
            MeltdownJettison = 1,
            NoMeltdown = 2
        }

        /// <summary>
        /// Power-plant technology level. Better generations have a lower meltdown chance in
        /// PPMeltdown.
        /// </summary>
        public enum PowerPlantGeneration
        {
            Primitive = 0,
            Basic = 1,
            Standard = 2,
            Improved = 3,
            Enhanced = 4,
            Advanced = 5
        }

        /// <summary>
        /// Checks a damaged power plant for meltdown. The d100 meltdown chance falls with
        /// generation: 85, 60, 50, 40, 25 and 10 percent, met on a roll at or under the figure.
        /// After a meltdown, the plant is jettisoned only when a team is available and a
        /// DamageControl check with a -2 penalty passes. For example, a Standard plant rolling 30
        /// melts down; with an Average crew at Damaged the check's AddTo is -3 - 0 - 2 = -5 against
        /// a pass mark of 7.
        /// </summary>
        public JettisonResult PPMeltdown(CrewGrade crewGrade, DamageLevel dmgLevel, PowerPlantGeneration ppGen, bool dcAvail)
        {
            var PPChance = new aiDice(NumSides: 100, NumDice: 1, AddTo: 0);


            switch (ppGen)
            {
                case PowerPlantGeneration.Primitive:
                    {
                        if (PPChance.Roll() <= 85)
                        {
                            if (dcAvail)
                            {
                                // true is passed as dcAvail because availability was already
                                // checked here, so the 7-or-better pass mark always applies. Every
                                // generation case repeats this step with the same -2 penalty.
                                if (DamageControl(dmgLevel, crewGrade, true, -2))
                                    return JettisonResult.MeltdownJettison;
                                else
                                    return JettisonResult.MeltdownNoJettison;
                            }
                            else
                                return JettisonResult.MeltdownNoJettison;
                        }
                        else
                            return JettisonResult.NoMeltdown;
                    }

                case PowerPlantGeneration.Basic:
                    {
                        if (PPChance.Roll() <= 60)
                        {
                            if (dcAvail)
                            {
                                if (DamageControl(dmgLevel, crewGrade, true, -2))
                                    return JettisonResult.MeltdownJettison;
                                else
                                    return JettisonResult.MeltdownNoJettison;
                            }
                            else
                                return JettisonResult.MeltdownNoJettison;
                        }
                        else
                            return JettisonResult.NoMeltdown;
                    }

                case PowerPlantGeneration.Standard:
                    {
                        if (PPChance.Roll() <= 50)
                        {
                            if (dcAvail)
                            {
                                if (DamageControl(dmgLevel, crewGrade, true, -2))
                                    return JettisonResult.MeltdownJettison;
                                else
                                    return JettisonResult.MeltdownNoJettison;
                            }
                            else
                                return JettisonResult.MeltdownNoJettison;
                        }
                        else
                            return JettisonResult.NoMeltdown;
                    }

                case PowerPlantGeneration.Improved:
                    {
                        if (PPChance.Roll() <= 40)
                        {
                            if (dcAvail)
                            {
                                if (DamageControl(dmgLevel, crewGrade, true, -2))
                                    return JettisonResult.MeltdownJettison;
                                else
                                    return JettisonResult.MeltdownNoJettison;
                            }
                            else
                                return JettisonResult.MeltdownNoJettison;
                        }
                        else
                            return JettisonResult.NoMeltdown;
                    }

                case PowerPlantGeneration.Enhanced:
                    {
                        if (PPChance.Roll() <= 25)
                        {
                            if (dcAvail)
                            {
                                if (DamageControl(dmgLevel, crewGrade, true, -2))
                                    return JettisonResult.MeltdownJettison;
                                else
                                    return JettisonResult.MeltdownNoJettison;
                            }
                            else
                                return JettisonResult.MeltdownNoJettison;
                        }
                        else
                            return JettisonResult.NoMeltdown;
                    }

                case PowerPlantGeneration.Advanced:
                    {
                        if (PPChance.Roll() <= 10)
                        {
                            if (dcAvail)
                            {
                                if (DamageControl(dmgLevel, crewGrade, true, -2))
                                    return JettisonResult.MeltdownJettison;
                                else
                                    return JettisonResult.MeltdownNoJettison;
                            }
                            else
                                return JettisonResult.MeltdownNoJettison;
                        }
                        else
                            return JettisonResult.NoMeltdown;
                    }

                // An unnamed generation value returns NoMeltdown without rolling.
                default:
                    {
                        return JettisonResult.NoMeltdown;
                    }
            }
        }

        // AS errata Shuttlebay removed. 
        public damageResult DetermineDAC(int damageColumn, bool thirdD10 = false)
        {

            // Holds the result to return.
            damageResult dc_result = default;


            // Rolls 2 d10.
            var diceRoller = new aiDice(NumSides: 10, NumDice: 2, AddTo: 0);
            // The roll is made before the column is examined, so the dice are rolled even for a
            // column that matches no table.
            int diceRoll = diceRoller.Roll();
            // Each column is a table laid out symmetrically around the middle total of 11: totals
            // 3 and 19 share an entry, as do 4-5 with 17-18, and 6-8 with 14-16. The extremes 2
            // and 20 hit single systems. Column 2 merges 6 to 16 into structure damage, and column
            // 3 swaps in FTL, StandardHP, Power and CIC. A column other than 1 to 3, or a total
            // outside 2 to 20, leaves dc_result at commandNet, the same value a column-1 roll of 2
            // gives.
            switch (damageColumn)
            {
                case 1:
                    {
                        switch (diceRoll)
                        {
                            case 2:
                                {
                                    dc_result = damageResult.commandNet;
                                    break;
                                }
                            case 3:
                            case 19:
                                {
                                    dc_result = damageResult.NSpaceEngines;
                                    break;
                                }
                            case >= 4 and <= 5:
                            case >= 17 and <= 18:
                                {
                                    dc_result = damageResult.CapitalHP;
                                    break;
                                }
                            case >= 6 and <= 8:
                            case >= 14 and <= 16:
                                {
                                    dc_result = damageResult.Radiators;
                                    break;
                                }
                            case >= 9 and <= 13:
                                {
                                    dc_result = damageResult.shipStructure;
                                    break;
                                }
                            case 20:
                                {
                                    dc_result = damageResult.AuxBridge;
                                    break;
                                }
                        }

                        break;
                    }
                case 2:
                    {
                        switch (diceRoll)
                        {
                            case 2:
                                {
                                    dc_result = damageResult.LRS;
                                    break;
                                }
                            case 3:
                            case 19:
                                {
                                    dc_result = damageResult.NSpaceEngines;
                                    break;
                                }
                            case >= 4 and <= 5:
                            case >= 17 and <= 18:
                                {
                                    dc_result = damageResult.CapitalHP;
                                    break;
                                }
                            case >= 6 and <= 16:
                                {
                                    dc_result = damageResult.shipStructure;
                                    break;
                                }
                            case 20:
                                {
                                    dc_result = damageResult.AuxBridge;
                                    break;
                                }
                        }

                        break;
                    }
                case 3:
                    {
                        switch (diceRoll)
                        {
                            case 2:
                                {
                                    dc_result = damageResult.Sensors;
                                    break;
                                }
                            case 3:
                            case 19:
                                {
                                    dc_result = damageResult.FTL;
                                    break;
                                }
                            case >= 4 and <= 5:
                            case >= 17 and <= 18:
                                {
                                    dc_result = damageResult.StandardHP;
                                    break;
                                }
                            case >= 6 and <= 8:
                            case >= 14 and <= 16:
                                {
                                    dc_result = damageResult.shipStructure;
                                    break;
                                }
                            case >= 9 and <= 13:
                                {
                                    dc_result = damageResult.Power;
                                    break;
                                }
                            case 20:
                                {
                                    dc_result = damageResult.CIC;
                                    break;
                                }
                        }

                        break;
                    }
                default:
                    {
                        break;
                    }
            }


            // Returns the system selected by the tables, or the default commandNet when no entry
            // was matched.
            return dc_result;
        }
    }
}
