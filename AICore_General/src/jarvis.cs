/*
 * A voice-command handler. The constructor creates a speech recognition engine and fills the
 * shared voice table from the installed synthesizer voices. On each recognized phrase, every line
 * of commandlist.txt is split on '^', and its lowercased first field is looked for inside the
 * phrase. The third field then picks the action: speak a reply, start or close a process, open a
 * website, or shut recognition down. The reco property moves both event handlers to whatever
 * engine it holds, so the restart after each completed pass and the final teardown both go through
 * it.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Media;
using System.Runtime.CompilerServices;
using System.Speech.Recognition;
using System.Speech.Synthesis;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;


namespace AICore_General
{
	public class jarvis
	{
		private SpeechRecognitionEngine _reco;
		private string[] _commandset;
		private GrammarBuilder _cmdList;
		private Random _random;
		private readonly object _randomLock = new object();

		private SpeechRecognitionEngine reco
		{
			get
			{
				return _reco;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The old engine is unhooked before the new one is stored, so handlers are never
				// attached to two engines at once; assigning null leaves no engine attached.
				SpeechRecognitionEngine engine = _reco;
				if (engine != null)
				{
					engine.RecognizeCompleted -= reco_RecognizeCompleted;
					engine.SpeechRecognized -= reco_SpeechRecognized;
				}
				_reco = value;
				if (_reco != null)
				{
					_reco.RecognizeCompleted += reco_RecognizeCompleted;
					_reco.SpeechRecognized += reco_SpeechRecognized;
				}
			}
		}

		public string[] Commandset
		{
			get
			{
				return _commandset;
			}
			set
			{
				_commandset = value;
			}
		}

		public GrammarBuilder CmdList
		{
			get
			{
				return _cmdList;
			}
			set
			{
				_cmdList = value;
			}
		}

		public jarvis()
		{
			reco = new SpeechRecognitionEngine();
			CmdList = new GrammarBuilder();
			using (SpeechSynthesizer speechSynthesizer = new SpeechSynthesizer())
			{
				int index = 0;
				// Voices are keyed 0, 1, 2… in enumeration order; a second instance sets the same
				// keys again.
				foreach (InstalledVoice voice in speechSynthesizer.GetInstalledVoices(aiGlobals.currCultureInfo))
				{
					aiGlobals.voiceList[index] = voice.VoiceInfo;
					index++;
				}
			}
		}

		private void reco_RecognizeCompleted(object sender, RecognizeCompletedEventArgs e)
		{
			// Restarting on every completion keeps listening going until the engine is detached
			// through reco.
			reco.RecognizeAsync();
		}

		public int getrandom(int min, int max)
		{
			// Only the lazy creation is locked; after that, every call uses the same Random
			// instance.
			lock (_randomLock)
			{
				if (_random == null)
				{
					_random = new Random();
				}
			}
			// The upper bound is exclusive, so getrandom(0, 6) returns 0 through 5.
			return _random.Next(min, max);
		}

		private void reco_SpeechRecognized(object sender, RecognitionEventArgs e)
		{
			string path = Application.StartupPath + "\\commandlist.txt";
			string strSaid = e.Result.Text.ToLower();
			foreach (string line in File.ReadLines(path))
			{
				string reply;
				// A new draw is made for each line. For a social line, 0–3 picks field 1 and 4–5
				// picks field 3, so the first reply comes up about two times in three.
				int iValue = getrandom(0, 6);

				// Every line must have at least three fields, and a social line four, or the
				// indexing below throws.
				string[] fields = line.Split('^');
				string trigger = fields[0].ToLower();
				string kind = fields[2];
				if (kind == "social")
				{
					if (iValue <= 3)
					{
						reply = fields[1];
					}
					else
					{
						reply = fields[3];
					}
				}
				else
				{
					reply = fields[1];
				}
				// Matching is by substring, so several lines can fire for one phrase, and each
				// matching social line speaks.
				if (strSaid.Contains(trigger) && kind == "social")
				{
					object voice = Interaction.CreateObject("sapi.spvoice", "");
					NewLateBinding.LateCall(voice, null, "Speak", new object[] { reply }, null, null, null, true);
					continue;
				}
				if (strSaid.Contains(trigger) && (kind == "command" || kind == "website"))
				{
					object voice = Interaction.CreateObject("sapi.spvoice", "");
					// A "command" line opens or closes by the verb said; a "website" line goes
					// to its own branch below.
					if (kind == "command" && strSaid.Contains("open"))
					{
						NewLateBinding.LateCall(voice, null, "Speak", new object[] { "Opening application" }, null, null, null, true);
						// Field 1 is passed straight to Process.Start as a file, program or URL.
						Process.Start(reply);
					}
					else if (kind == "command" && strSaid.Contains("close"))
					{
						NewLateBinding.LateCall(voice, null, "Speak", new object[] { "Closing application" }, null, null, null, true);
						// Here field 1 is read as a process name, and each matching process is
						// asked to close its main window.
						foreach (Process process in Process.GetProcessesByName(reply))
						{
							process.CloseMainWindow();
						}
					}
					else if (kind == "website")
					{
						try
						{
							// Any exception from the network check or from Process.Start is
							// swallowed, so a failed launch stays silent.
							if (AICore_General.My.MyProject.Computer.Network.IsAvailable)
							{
								NewLateBinding.LateCall(voice, null, "Speak", new object[] { "Website is opening in a while" }, null, null, null, true);
								Process.Start(reply);
							}
							else
							{
								NewLateBinding.LateCall(voice, null, "Speak", new object[] { "It looks like there is no Internet connection available" }, null, null, null, true);
							}
						}
						catch (Exception)
						{
						}
					}
					continue;
				}
				if (strSaid.Contains(trigger) && kind == "internal")
				{
					object voice = Interaction.CreateObject("sapi.spvoice", "");
					NewLateBinding.LateCall(voice, null, "Speak", new object[] { "Ok Creator" }, null, null, null, true);
					// The "show commands" trigger only speaks the acknowledgement.
					if (trigger == "show commands")
					{
					}
					else if (strSaid.Contains("goodbye"))
					{
						NewLateBinding.LateCall(voice, null, "Speak", new object[] { reply }, null, null, null, true);
						// The engine is detached before it stops, so the completion the stop
						// raises does not restart it, and no later line touches it.
						SpeechRecognitionEngine engine = reco;
						reco = null;
						engine.UnloadAllGrammars();
						engine.RecognizeAsyncStop();
						engine.Dispose();
						break;
					}
				}
			}
		}
	}
}
