// Stand-in for the operating system's speech engine (System.Speech), which Mono does not have.
// Only the members the program calls: the synthesizer prints what it is asked to say to standard
// output and lists one voice; the recognizer hears nothing.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Globalization;

namespace System.Speech.Synthesis
{
    public class VoiceInfo
    {
        internal VoiceInfo(string name, CultureInfo culture) { Name = name; Culture = culture; }
        public string Name { get; }
        public CultureInfo Culture { get; }
    }

    public class InstalledVoice
    {
        internal InstalledVoice(VoiceInfo info) { VoiceInfo = info; }
        public VoiceInfo VoiceInfo { get; }
    }

    public class SpeechSynthesizer : IDisposable
    {
        private string _voice = "Console";

        public ReadOnlyCollection<InstalledVoice> GetInstalledVoices(CultureInfo culture)
        {
            // Any culture gets this one voice, tagged with that culture; System.Speech lists only
            // installed voices.
            var voices = new List<InstalledVoice> { new InstalledVoice(new VoiceInfo("Console", culture ?? CultureInfo.CurrentCulture)) };
            return voices.AsReadOnly();
        }

        /// <summary>
        /// Any name is taken and an empty one is ignored, where System.Speech throws for a name no
        /// installed voice has.
        /// </summary>
        public void SelectVoice(string name)
        {
            if (!string.IsNullOrEmpty(name)) _voice = name;
        }

        public void SpeakAsync(string textToSpeak)
        {
            Console.WriteLine("[speech:" + _voice + "] " + textToSpeak);
        }

        public void Dispose() { }
    }
}

namespace System.Speech.Recognition
{
    public class RecognitionResult
    {
        public string Text { get; internal set; }
    }

    public class RecognitionEventArgs : EventArgs
    {
        public RecognitionResult Result { get; internal set; }
    }

    public class SpeechRecognizedEventArgs : RecognitionEventArgs { }

    public class RecognizeCompletedEventArgs : EventArgs { }

    public class GrammarBuilder { }

    public class SpeechRecognitionEngine : IDisposable
    {
        public event EventHandler<RecognizeCompletedEventArgs> RecognizeCompleted;
        public event EventHandler<SpeechRecognizedEventArgs> SpeechRecognized;

        public void RecognizeAsync() { }
        public void RecognizeAsyncStop() { }
        public void UnloadAllGrammars() { }
        public void Dispose()
        {
            RecognizeCompleted = null;
            SpeechRecognized = null;
        }
    }
}
