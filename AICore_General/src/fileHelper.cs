using System;
using System.Collections.Generic;
using System.IO;
using System.Security.Cryptography;
using System.Text;

namespace AICore_General
{
	/// <summary>File lists and hashes for the update manifest and the launcher.</summary>
	public class fileHelper
	{
		/// <summary>Every file under the folder and its subfolders; Nothing when the folder cannot be read.</summary>
		public static List<string> GetFilesRecursive(string path)
		{
			try
			{
				return new List<string>(Directory.GetFiles(path, "*", SearchOption.AllDirectories));
			}
			catch (Exception ex)
			{
				aiUtilities.WriteLog(ex.Message, aiUtilities.logFiles.ErrorsLog, aiUtilities.logLevel.Error, "fileHelper");
				return null;
			}
		}

		/// <summary>The SHA-512 hash of the file's bytes, as hexadecimal text.</summary>
		public static string sha_512(string fileName)
		{
			using (var sha = SHA512.Create())
			using (var stream = File.OpenRead(fileName))
			{
				var text = new StringBuilder();
				foreach (byte b in sha.ComputeHash(stream))
				{
					text.Append(b.ToString("x2"));
				}
				return text.ToString();
			}
		}

		/// <summary>The path of the file relative to the base folder, e.g. "SQL/x.sql" for base/SQL/x.sql.</summary>
		public static string ExtractSubPath(string fullPath, string basePath)
		{
			string full = Path.GetFullPath(fullPath);
			string root = Path.GetFullPath(basePath).TrimEnd(Path.DirectorySeparatorChar) + Path.DirectorySeparatorChar;
			if (full.StartsWith(root, StringComparison.OrdinalIgnoreCase))
			{
				full = full.Substring(root.Length);
			}
			return full;
		}
	}
}
