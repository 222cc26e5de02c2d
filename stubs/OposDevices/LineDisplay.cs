// Stand-in for the OPOS line display control object and its device: a display of 2 rows of 20
// columns that keeps its text, changed by ClearText, DisplayText and DisplayTextAt, and prints its
// rows on standard output after each change.
using System.Runtime.InteropServices;

namespace OposDevices
{
    [Guid("ccb90102-b81e-11d2-ab74-0040054c3719")]
    public class LineDisplay : OposDevice, OposLineDisplay_CCO.IOPOSLineDisplay
    {
        private readonly char[][] text = { new char[20], new char[20] };

        public LineDisplay() : base("line display")
        {
            Blank();
        }

        public int CapBlink { get { return 0; } }
        public bool CapBitmap { get { return false; } }
        public bool CapBlinkRate { get { return false; } }
        public bool CapBrightness { get { return false; } }
        public int CapCharacterSet { get { return 1; } }
        public int CapCursorType { get { return 0; } }
        public bool CapCustomGlyph { get { return false; } }
        public bool CapDescriptors { get { return false; } }
        public bool CapHMarquee { get { return false; } }
        public bool CapICharWait { get { return false; } }
        public bool CapMapCharacterSet { get { return false; } }
        public int CapReadBack { get { return 0; } }
        public int CapReverse { get { return 0; } }
        public bool CapScreenMode { get { return false; } }
        public bool CapVMarquee { get { return false; } }
        public int BlinkRate { get { return 0; } }
        public int CharacterSet { get { return 998; } }
        public string CharacterSetList { get { return "998"; } }
        public int Columns { get { return text[0].Length; } }
        public int CurrentWindow { get { return 0; } }
        public int CursorColumn { get; private set; }
        public int CursorRow { get; private set; }
        public int CursorType { get { return 0; } }
        public bool CursorUpdate { get { return true; } }
        public string CustomGlyphList { get { return ""; } }
        public int DeviceBrightness { get { return 100; } }
        public int DeviceColumns { get { return text[0].Length; } }
        public int DeviceDescriptors { get { return 0; } }
        public int DeviceRows { get { return text.Length; } }
        public int DeviceWindows { get { return 0; } }
        public int GlyphHeight { get { return 0; } }
        public int GlyphWidth { get { return 0; } }
        public int InterCharacterWait { get { return 0; } }
        public bool MapCharacterSet { get { return false; } }
        public int MarqueeFormat { get { return 0; } }
        public int MarqueeRepeatWait { get { return 0; } }
        public int MarqueeType { get { return 0; } }
        public int MarqueeUnitWait { get { return 0; } }
        public int MaximumX { get { return 0; } }
        public int MaximumY { get { return 0; } }
        public int Rows { get { return text.Length; } }
        public int ScreenMode { get { return 0; } }
        public string ScreenModeList { get { return ""; } }

        public int ClearText()
        {
            int rc = Ready();
            if (rc != Success) return Result(rc);
            Blank();
            CursorRow = 0;
            CursorColumn = 0;
            return Shown();
        }

        /// <summary>
        /// The attribute argument is ignored in this stub, so every character is written plainly,
        /// unlike OPOS, where it selects normal or blinking text.
        /// </summary>
        public int DisplayText(string data, int attribute)
        {
            int rc = Ready();
            if (rc != Success) return Result(rc);
            foreach (char c in data)
            {
                if (CursorColumn == Columns)
                {
                    if (CursorRow == Rows - 1) break;
                    CursorRow++;
                    CursorColumn = 0;
                }
                text[CursorRow][CursorColumn++] = c;
            }
            return Shown();
        }

        public int DisplayTextAt(int row, int column, string data, int attribute)
        {
            int rc = Ready();
            if (rc != Success) return Result(rc);
            if (row < 0 || row >= Rows || column < 0 || column >= Columns) return Result(Illegal);
            CursorRow = row;
            CursorColumn = column;
            return DisplayText(data, attribute);
        }

        private void Blank()
        {
            foreach (char[] row in text)
            {
                for (int i = 0; i < row.Length; i++) row[i] = ' ';
            }
        }

        private int Shown()
        {
            foreach (char[] row in text) Print("|" + new string(row) + "|");
            return Result(Success);
        }
    }
}
