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
				// Handlers are detached from the old engine before being attached to the new one,
				// so swapping engines never leaves two subscriptions.
				EventHandler<RecognizeCompletedEventArgs> value2 = reco_RecognizeCompleted;
				EventHandler<SpeechRecognizedEventArgs> value3 = reco_SpeechRecognized;
				SpeechRecognitionEngine reco = _reco;
				if (reco != null)
				{
					reco.RecognizeCompleted -= value2;
					reco.SpeechRecognized -= value3;
				}
				_reco = value;
				reco = _reco;
				if (reco != null)
				{
					reco.RecognizeCompleted += value2;
					reco.SpeechRecognized += value3;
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
			int num;
			using (SpeechSynthesizer speechSynthesizer = new SpeechSynthesizer())
			{
				num = 0;
				// Voices are keyed 0, 1, 2… in enumeration order; a second instance sets the same
				// keys again.
				using (IEnumerator<InstalledVoice> enumerator = speechSynthesizer.GetInstalledVoices(aiGlobals.currCultureInfo).GetEnumerator())
				{
					while (enumerator.MoveNext())
					{
						InstalledVoice current = enumerator.Current;
						VoiceInfo info = current.VoiceInfo;
						aiGlobals.voiceList[num] = info;
						num = checked(num + 1);
					}
				}
			}
		}

		/// <summary>
		/// Restarting on completion keeps listening continuous; the setter attaches this handler
		/// whenever the engine is replaced.
		/// </summary>
		private void reco_RecognizeCompleted(object sender, RecognizeCompletedEventArgs e)
		{
			reco.RecognizeAsync();
		}

		public int getrandom(int min, int max)
		{
			// Only creation is locked; Next runs outside the lock, and Random is not thread-safe.
			lock (_randomLock)
			{
				if (_random == null)
				{
					_random = new Random();
				}
			}
			return _random.Next(min, max);
		}

		private void reco_SpeechRecognized(object sender, RecognitionEventArgs e)
		{
			string text = "";
			SpeechSynthesizer speechSynthesizer = new SpeechSynthesizer();
			string path = Application.StartupPath + "\\commandlist.txt";
			StreamReader streamReader = File.OpenText(path);
			string[] array = new string[4];
			// Lowercasing with the current culture lets triggers in the file be written in any
			// case.
			string strSaid = e.Result.Text.ToLower();
			string text2 = "";
			using (IEnumerator<string> enumerator = File.ReadLines(path).GetEnumerator())
			{

				while (enumerator.MoveNext())
				{

					string textValue = enumerator.Current;
					// A new roll is drawn per line, so Next(0, 6) yields 0 to 5: values 0 to 3
					// pick field 1 and 4 to 5 pick field 3, about a two-in-three split.
					int iValue = getrandom(0, 6);

					// Each line is split on '^': field 0 is the trigger phrase, 1 the reply or
					// target, 2 the kind, 3 a second reply used by "social" lines. Fewer than
					// three fields throws here; a "social" line with fewer than four fields throws
					// only when iValue is 4 or 5.
					array = textValue.Split('^');
					// Only the trigger is lowercased; kinds and targets are compared and used
					// exactly as written, case-sensitively.
					string text3 = array[0].ToLower();
					string text4 = array[2];
					if (Operators.CompareString(text4, "social", false) == 0)
					{
						if (iValue <= 3)
						{
							text = array[1];
						}
						else if (iValue > 3)
						{
							text = array[3];
						}
					}
					else
                    {
                        text = array[1];
                    }
					string text5 = text;
					// Matching is a substring test against the lowercased utterance, and the loop
					// keeps going after a hit, so every line whose phrase occurs in what was said
					// is acted on in file order.
					if (strSaid.Contains(text3) && Operators.CompareString(text4, "social", false) == 0)
					{
						object obj = RuntimeHelpers.GetObjectValue(Interaction.CreateObject("sapi.spvoice", ""));
						text2 = text5;
						object obj2 = obj;
						string name = "Speak";
						object[] arguments;
						bool[] array2;
						NewLateBinding.LateCall(obj2, null, name, arguments = new object[1]
						{
							text2
						}, null, null, array2 = new bool[1]
						{
							true
						}, true);
						if (array2[0])
						{
							// Speak is called late-bound with copy-back enabled, so a value the
							// COM call writes into the argument is read back into text2.
							text2 = (string)Conversions.ChangeType(RuntimeHelpers.GetObjectValue(arguments[0]), typeof(string));
						}
						continue;
					}
					if (strSaid.Contains(text3) && (Operators.CompareString(text4, "command", false) == 0 || Operators.CompareString(text4, "website", false) == 0))
					{
						object obj3 = RuntimeHelpers.GetObjectValue(Interaction.CreateObject("sapi.spvoice", ""));
						// A "command" line opens or closes by the verb said; a "website" line goes
						// to its own branch below.
						if (Operators.CompareString(text4, "command", false) == 0 && strSaid.Contains("open"))
						{
							text2 = "Opening application";
							object obj4 = obj3;
							string name2 = "Speak";
							object[] obj5;
							bool[] array3;
							checked
							{
								NewLateBinding.LateCall(obj4, null, name2, obj5 = new object[1]
								{
									text2
								}, null, null, array3 = new bool[1]
								{
									true
								}, true);
								if (array3[0])
								{
									text2 = (string)Conversions.ChangeType(RuntimeHelpers.GetObjectValue(obj5[0]), typeof(string));
								}
							}
							// Field 1 is passed straight to the shell, so it may be an executable,
							// a document or a URL.
							Process.Start(text5);
						}
						else if (Operators.CompareString(text4, "command", false) == 0 && strSaid.Contains("close"))
						{
							text2 = "Closing application";
							object obj6 = obj3;
							string name3 = "Speak";
							object[] obj7;
							bool[] array4;
							checked
							{
								NewLateBinding.LateCall(obj6, null, name3, obj7 = new object[1]
								{
									text2
								}, null, null, array4 = new bool[1]
								{
									true
								}, true);
								if (array4[0])
								{
									text2 = (string)Conversions.ChangeType(RuntimeHelpers.GetObjectValue(obj7[0]), typeof(string));
								}
							}
							// GetProcessesByName expects a process name without the ".exe"
							// extension; with no match nothing is closed.
							Process[] processesByName = Process.GetProcessesByName(text5);
							foreach (Process process in processesByName)
							{
								// CloseMainWindow only asks the window to close; the process may
								// refuse or prompt the user.
								process.CloseMainWindow();
							}
						}
						else if (strSaid.Contains(text3) && Operators.CompareString(text4, "website", false) == 0)
						{
							try
							{
								// Any exception from the availability check, speech or
								// Process.Start in this branch is swallowed so that recognition
								// keeps running.
								if (AICore_General.My.MyProject.Computer.Network.IsAvailable)
								{
									text2 = "Website is opening in a while";
									object obj8 = obj3;
									string name4 = "Speak";
									object[] obj9;
									bool[] array5;
									checked
									{
										NewLateBinding.LateCall(obj8, null, name4, obj9 = new object[1]
										{
										text2
										}, null, null, array5 = new bool[1]
										{
										true
										}, true);
										if (array5[0])
										{
											text2 = (string)Conversions.ChangeType(RuntimeHelpers.GetObjectValue(obj9[0]), typeof(string));
										}
									}
									Process.Start(text5);
								}
								else
								{
									text2 = "It looks like there is no Internet connection available";
									object obj10 = obj3;
									string name5 = "Speak";
									object[] obj11;
									bool[] array6;
									checked
									{
										NewLateBinding.LateCall(obj10, null, name5, obj11 = new object[1]
										{
										text2
										}, null, null, array6 = new bool[1]
										{
										true
										}, true);
										if (array6[0])
										{
											text2 = (string)Conversions.ChangeType(RuntimeHelpers.GetObjectValue(obj11[0]), typeof(string));
										}
									}
								}
							}
							catch (Exception ex)
							{
								ProjectData.SetProjectError(ex);
								Exception ex2 = ex;
								ProjectData.ClearProjectError();
							}
						}
						continue;
					}
					if (strSaid.Contains(text3) && Operators.CompareString(text4, "internal", false) == 0)
					{
						object obj12 = RuntimeHelpers.GetObjectValue(Interaction.CreateObject("sapi.spvoice", ""));
						text2 = "Ok Creator";
						object obj13 = obj12;
						string name6 = "Speak";
						object[] arguments2;
						bool[] array7;
						checked
						{
							NewLateBinding.LateCall(obj13, null, name6, arguments2 = new object[1]
							{
							text2
							}, null, null, array7 = new bool[1]
							{
							true
							}, true);
							if (array7[0])
							{
								text2 = (string)Conversions.ChangeType(RuntimeHelpers.GetObjectValue(arguments2[0]), typeof(string));
							}
						}
						if (Operators.CompareString(text3, "show commands", false) == 0)
						{
						}
						else if (strSaid.Contains("goodbye"))
						{
							text2 = text5;
							object obj14 = obj12;
							string name7 = "Speak";
							object[] arguments3;
							bool[] array8;
							checked
							{
								NewLateBinding.LateCall(obj14, null, name7, arguments3 = new object[1]
								{
								text2
								}, null, null, array8 = new bool[1]
								{
								true
								}, true);
								if (array8[0])
								{
									text2 = (string)Conversions.ChangeType(RuntimeHelpers.GetObjectValue(arguments3[0]), typeof(string));
								}
							}
							// The engine is detached before it stops, so the completion the stop
							// raises does not restart it, and no later line touches it.
							SpeechRecognitionEngine engine = reco;
							reco = null;
							engine.UnloadAllGrammars();
							engine.RecognizeAsyncStop();
							engine.Dispose();
							break;
						}
						else
						{
							if (Operators.CompareString(text3, "hide commands", false) == 0)
							{
								continue;
							}
						}
					}
				}
			}
		}
	}
}
