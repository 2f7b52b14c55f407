/*
 * Holds the program's shared static state: where the database and logs live, the current game's
 * ID, race and clock, login and feature flags, alarm settings, speech voices and personalities,
 * plus the record types for races, personalities, research and star systems. Every field is public
 * and mutable with no locking, so any part may change it and every later reader sees the change.
 * The path fields are fixed from the current directory once, when the class is first used.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Speech.Synthesis;
using Microsoft.VisualBasic.CompilerServices;

namespace AICore_General
{
	/// <summary>
	/// The state the program shares between its parts: the current game, race, modes, paths and
	/// settings. A module, so the Visual Basic parts see its members bare.
	/// </summary>
	[StandardModule]
	public static class aiGlobals
	{
		/// <summary>
		/// A game that was just made or loaded waits for its first advance, as a paused game does.
		/// </summary>
		public enum gameState
		{
			GameNotStarted,
			GameInitialize,
			GameStarted,
			GamePaused,
			/// <summary>
			/// Shares the value 3 with GamePaused, so a test for GamePaused also matches a loaded
			/// game and the two names cannot be told apart at run time; strategic and systemView
			/// continue from it as 4 and 5.
			/// </summary>
			GameLoaded = GamePaused,
			strategic,
			systemView
		}

		public enum loginMode
		{
			SMLogin,
			DesignModeLogin
		}

		public enum govtScope
		{
			Individual,
			Tribe,
			Clan,
			Nation
		}

		public enum govtModifier
		{
			Representative,
			Theocratic,
			Personalist,
			Controlled
		}

		public enum rollMethod
		{
			Oriented,
			Random
		}

		public struct personality
		{
			public string name;
			public int willpower;
			public int arrogance;
			public int aggressiveness;
			public int xenophobia;
			public int intelligence;
			public int strength;
			public int age;
			public bool alive;
			public string positiveTrait1;
			public string positiveTrait2;
			public string negativeTrait;
			public DateTime birthDate;
			public int initMod;
			public int incomeMod;
			public int rpBonus;
			public int espionageMod;
			public int attackMod;
			public int defenseMod;
			public int jumpMod;
			public int costMod;
			public int loyalty;
			public double xpRate;
			public int experience;
		}

		public struct researchMaster
		{
			public int projectID;
			public string projectName;
			public int initiationCost;
			public double sustainCost;
			public string projectTree;
			public string projectType;
			public int requiredRP;
			public int preReq1;
			public int preReq2;
			public string description;
		}

		public struct structRace
		{
			public int raceID;
			public string raceName;
			public string racePlural;
			public string raceAdjective;
			public string raceEmpire;
			public int willpower;
			public int arrogance;
			public int aggressiveness;
			public int xenophobia;
			public string atmosphere;
			public govtScope govtScope;
			public govtModifier govtMod;
			public int intelMod;
			public int groundCombatMod;
			public int spaceCombatMod;
			public int researchMod;
			public double taxRate;
			public bool isPlayer;
			public string RGB;
			public string namePattern;
			public bool isFilled;
		}

		public struct star
		{
			public string stellarAge;
			public string spectrum;
			public string hierarchy;
		}

		public struct planet
		{
			public double orbitDist;
			public string planetType;
			public int diameter;
			public string size;
			public string gravity;
			public int gravityNum;
			public string atmosphere;
			public string atmoGas;
			public string atmoComp;
			public double organic;
			public double mineral;
			public string mineralAbundance;
			public double industrialRating;
			public double nonMetalRating;
			public double radioRating;
			public double metalRating;
			public double exploitationIndex;
			public string geology;
			public string hydrosphere;
			public double hydroPercent;
			public string temperature;
			public string biosphere;
		}

		public struct wormholeInfo
		{
			public int distance;
			public string classification;
			public int capacity;
			public int visibility;
			public int approaches;
			public int bearing;
		}

		public struct starSystem
		{
			public string name;
			public double xCoord;
			public double yCoord;
			public double zCoord;
			public int sysID;
			/// <summary>
			/// In a default starSystem both arrays are null, so they must be created before they
			/// are indexed.
			/// </summary>
			public star[] primary;
			public planet[] orbits;
			public wormholeInfo wormhole;
		}

		/// <summary>
		/// Evaluated once, when aiGlobals is first touched, so a later change of the current
		/// directory does not move the database or log folders unless these fields are reassigned.
		/// </summary>
		public static string sDBPath = Path.Combine(Environment.CurrentDirectory, "Database");
		public static string dbName = "ai_aide.data";

		/// <summary>The connection string of the database file sDBPath\dbName, whichever they are now.</summary>
		public static string sConnString
		{
			// Example: with sDBPath C:\Game\Database the value is Data
			// Source=C:\Game\Database\ai_aide.data.
			get { return "Data Source=" + Path.Combine(sDBPath, dbName); }
		}

		public static aiUtilities.logLevel currentLogLevel = aiUtilities.logLevel.Normal;
		public static string sSchemaVersion = "";
		public static int iGameID;
		/// <summary>
		/// Zeroed until assigned: strings are null, numbers zero and flags false, and the enums sit
		/// at their first members, Individual and Representative.
		/// </summary>
		public static structRace uRace;
		public static DateTime dtGameTime;
		/// <summary>
		/// Captured once at type initialization, so it does not follow later changes to the
		/// thread's culture.
		/// </summary>
		public static CultureInfo currCultureInfo = CultureInfo.CurrentCulture;
		public static Dictionary<int, VoiceInfo> voiceList = new Dictionary<int, VoiceInfo>();
		/// <summary>
		/// Rolls one hundred-sided die with no bonus, giving 1 to 100; all callers share it, and
		/// its Roll locks the shared generator.
		/// </summary>
		public static aiDice oD100 = new aiDice(100, 1, 0);
		public static Dictionary<int, personality> dictPersonality = new Dictionary<int, personality>();
		public static bool bSMMode;
		public static bool bDesignMode;
		public static bool bDebugMode;
		public static bool bVoiceEnabled;
		public static bool bLocalizationSet;
		public static string selectedVoice = "";
		public static bool alarmOn;
		public static int alarmIncrement;
		public static DateTime dtAlarmStart;
		public static DateTime dtAlarmInterval;
		public static string sLogPath = Path.Combine(Environment.CurrentDirectory, "Logs");
		public static string sZippedLogsPath = Path.Combine(Environment.CurrentDirectory, "Zips");
		public static string logDirectory = "";
		public static string zipDirectory = "";
		public static string sSMPwd = "";
		/// <summary>
		/// Null until some caller creates a synthesizer.
		/// </summary>
		public static SpeechSynthesizer gameSynth;
		/// <summary>
		/// Starts as GameNotStarted, and eLoginMode as SMLogin, their zero members, until set.
		/// </summary>
		public static gameState eGameState;
		public static loginMode eLoginMode;
	}
}
