using System;
using System.Drawing;
using System.IO;
using Microsoft.VisualBasic.CompilerServices;

namespace AICore_General
{
	/// <summary>
	/// Logging and small helpers. A module, so the Visual Basic parts see its members bare.
	/// </summary>
	[StandardModule]
	public static class aiUtilities
	{
		/// <summary>The program's log files: System, Debug, Errors, Game, Combat and Data.</summary>
		public enum logFiles
		{
			SystemLog,
			DebugLog,
			ErrorsLog,
			GameLog,
			CombatLog,
			DataLog
		}

		public enum logLevel
		{
			Verbose,
			Normal,
			Warning,
			Error,
			Critical
		}

		private static readonly object _logLock = new object();
		private static readonly Random _random = new Random();

		/// <summary>The file a log is written to: its name under sLogPath.</summary>
		public static string LogFileName(logFiles logFile)
		{
			return Path.Combine(aiGlobals.sLogPath, _logNames[(int)logFile] + ".log");
		}

		private static readonly string[] _logNames = { "System", "Debug", "Errors", "Game", "Combat", "Data" };
		private static readonly string[] _levelNames = { "Verbose", "Normal", "Warning", "Error", "Critical" };

		/// <summary>Appends a time-stamped line to the log's file.</summary>
		public static void WriteLog(string message, logFiles logFile = logFiles.SystemLog, logLevel level = logLevel.Normal, string source = "")
		{
			string line = string.Format("{0:yyyy-MM-dd HH:mm:ss} [{1}] {2}{3}", DateTime.Now, _levelNames[(int)level],
				string.IsNullOrEmpty(source) ? "" : source + ": ", message);
			lock (_logLock)
			{
				Directory.CreateDirectory(aiGlobals.sLogPath);
				File.AppendAllText(LogFileName(logFile), line + Environment.NewLine);
			}
		}

		/// <summary>Writes a line that carries the game date as well.</summary>
		public static void WriteGameLog(string message, logFiles logFile, logLevel level, string source)
		{
			WriteLog("(" + aiGlobals.dtGameTime.ToString("yyyy-MM-dd HH:mm") + ") " + message, logFile, level, source);
		}

		public static void WriteDebugLog(string message)
		{
			WriteLog(message, logFiles.DebugLog, logLevel.Verbose);
		}

		public static Color RandomColor()
		{
			lock (_random)
			{
				return Color.FromArgb(_random.Next(256), _random.Next(256), _random.Next(256));
			}
		}
	}
}
