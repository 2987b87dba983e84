// Stand-in for System.Speech.Synthesis.SpeechSynthesizer, compiled into lock.exe off Windows,
// where Mono has no System.Speech. It speaks through Debian's espeak-ng with the Mandarin voice.
// Only the members that MainForm calls are here.
using System;
using System.Diagnostics;

namespace System.Speech.Synthesis
{
    public class SpeechSynthesizer
    {
        Process speaking;

        /// <summary>-10 (slowest) to 10 (fastest); 0 is espeak-ng's usual 175 words a minute.</summary>
        public int Rate { get; set; }

        public void SpeakAsync(string textToSpeak)
        {
            int wordsPerMinute = (int)(175 * Math.Pow(3, Rate / 10.0));
            var info = new ProcessStartInfo("espeak-ng", "-v cmn -s " + wordsPerMinute + " \"" + textToSpeak.Replace("\"", "") + "\"")
            {
                UseShellExecute = false,
                RedirectStandardError = true
            };
            speaking = Process.Start(info);
        }

        public void SpeakAsyncCancelAll()
        {
            if (speaking != null && !speaking.HasExited) speaking.Kill();
            speaking = null;
        }
    }
}
