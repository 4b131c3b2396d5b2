/*
 * Drives Form1 end to end under xUnit: each test gets a fresh form over restored module defaults,
 * then picks controls by name, chooses combo indexes, types text and clicks buttons, and checks
 * the ListView cells the form fills, sometimes also asking the module directly through the static
 * i8084W calls. Signal input comes from a text file whose path is put in the I8084W_SIGNALS
 * environment variable, so a test can change what later reads return between clicks. Message boxes
 * are caught by a short timer that reads and closes the open dialog, so error text can be asserted
 * without blocking. Set buttons only work after button1 has been clicked.
 */
using System;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using XPAC_IO;
using XPAC_IO._i8084W;
using Xunit;

namespace i8084W_csDemo_FullVersion.Tests
{
    /// <summary>
    /// Drives the real Form1 as a user would: picks tabs, boxes and buttons by name and reads the
    /// tables. The module answers through the stand-in, fed by a signals file that each test writes.
    /// </summary>
    public class FormTests : IDisposable
    {
        /// <summary>
        /// Each constant must equal what ClickForMessage builds: the dialog caption, then ": ",
        /// then the dialog's string fields joined, so a change to either caption or body text
        /// breaks the comparison.
        /// </summary>
        private const string NotInitialized = "Error! I-8084W on slot 1 is not initialized!: Be sure to initialize I-8084W first before using it.";
        private const string WidthRange = "Error!: Please input LPF Width in the rage: 1 ~ 32767";
        private const string TimeoutRange = "Error!: Please input Frequency Timeout Value in the rage: 0 ~ 65535";

        /// <summary>
        /// Not readonly because P1 replaces it, and Dispose disposes whichever form is current.
        /// </summary>
        private Form1 form;

        // Every test starts from the module's defaults, with no signals.
        public FormTests()
        {
            // With no lines the file is empty, so reads see no pulses. Signals and defaults are
            // set before Form1 is built because the form fills its tables from the module when it
            // starts.
            UseSignals();
            // The i8084W calls are static, so settings made by one test would otherwise still be
            // in place for the next; all seven slots are reset.
            for (int slot = 1; slot <= 7; slot++)
                i8084W.RecoverDefaultSetting(slot);
            form = new Form1();
            form.Show();
        }

        public void Dispose()
        {
            form.Dispose();
        }

        // Lines of "slot channel pulses frequency level", read by the stand-in at each read call.
        private static void UseSignals(params string[] lines)
        {
            // Every call overwrites this same file, so only the lines of the latest call are seen.
            string path = Path.Combine(Path.GetTempPath(), "i8084W-cs-form-signals.txt");
            File.WriteAllLines(path, lines);
            Environment.SetEnvironmentVariable("I8084W_SIGNALS", path);
        }

        private T Find<T>(string name) where T : Control
        {
            // Searches nested controls too and takes the first match; a wrong name throws on the
            // index and a wrong type throws on the cast.
            return (T)form.Controls.Find(name, true)[0];
        }

        // Brings the button's tab to the front and clicks the button.
        private void Click(string button)
        {
            Button target = Find<Button>(button);
            // Assumes the button sits directly on a TabPage. The tab is selected first because
            // PerformClick does nothing when the button cannot be selected, and a button on a
            // hidden page is not visible.
            Find<TabControl>("tabControl1").SelectedTab = (TabPage)target.Parent;
            target.PerformClick();
        }

        // Clicks a button and returns "caption: text" of the message box that it shows, which a
        // timer reads and closes; null when no box shows.
        private string ClickForMessage(string button)
        {
            string message = null;
            // The Windows Forms timer ticks on the UI thread, so it fires while the dialog's modal
            // loop is running inside Click. If no box shows, Click returns, the using disposes the
            // timer before any tick, and message stays null.
            using (Timer timer = new Timer { Interval = 50 })
            {
                timer.Tick += (sender, e) =>
                {
                    // Any open form other than the test form is taken as the dialog.
                    Form open = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f != form);
                    if (open == null)
                        return;
                    // Reads the dialog type's own non-public string fields by reflection and joins
                    // them in the order reflection returns them.
                    var texts = from field in open.GetType().GetFields(BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.DeclaredOnly)
                                where field.FieldType == typeof(string)
                                select (string)field.GetValue(open);
                    message = open.Text + ": " + string.Concat(texts);
                    // Stopped before Close so no second tick handles the same dialog again.
                    timer.Stop();
                    open.Close();
                };
                timer.Start();
                Click(button);
            }
            return message;
        }

        private void Choose(string combo, int index)
        {
            Find<ComboBox>(combo).SelectedIndex = index;
        }

        private void Type(string box, string text)
        {
            Find<TextBox>(box).Text = text;
        }

        /// <summary>
        /// Row is the channel (or table row), column 1 and 2 are the value cells.
        /// </summary>
        private string Cell(string list, int row, int column)
        {
            return Find<ListView>(list).Items[row].SubItems[column].Text;
        }

        private string[] Column(string list, int column)
        {
            return Find<ListView>(list).Items.Cast<ListViewItem>().Select(row => row.SubItems[column].Text).ToArray();
        }

        private string[] FirstChannelSettings()
        {
            // Order is: mode and active state, LPF status and width, frequency mode and timeout,
            // then the mode shown on the readings tab, all for channel 0.
            return new[] { Cell("lvMode", 0, 1), Cell("lvMode", 0, 2), Cell("lvLPF", 0, 1), Cell("lvLPF", 0, 2), Cell("lvFreq", 0, 1), Cell("lvFreq", 0, 2), Cell("lvReadings", 0, 1) };
        }

        [Fact]
        public void P1_StartShowsTheLibraryAndFillsEveryTableFromTheModule()
        {
            // The constructor's form is dropped and the module changed first, so the new form
            // showing Quadrant and 77 proves its tables are filled from the module at start.
            form.Dispose();
            i8084W.SetOperationMode(1, 5, OperationMode.Quadrant);
            i8084W.SetFrequencyTimeoutValue(1, 6, 77);
            form = new Form1();
            form.Show();

            Assert.Equal("100", Cell("lvBasics", 0, 1));
            // Three-letter month, day padded with a space to two places, then a four-digit year.
            Assert.Matches(@"^[A-Z][a-z]{2} [ 0-9]\d \d{4}", Cell("lvBasics", 1, 1));
            Assert.Equal("100", Cell("lvBasics", 2, 1));
            Assert.Equal(new[] { "Up", "ActiveHigh", "Disabled", "1", "Normal", "1000", "Up" }, FirstChannelSettings());
            Assert.Equal("Quadrant", Cell("lvMode", 5, 1));
            Assert.Equal("Quadrant", Cell("lvReadings", 5, 1));
            Assert.Equal("77", Cell("lvFreq", 6, 2));
        }

        [Fact]
        public void P2_ChoosingASlotShowsItsFirmwareAndNumberOnEveryTab()
        {
            // The cell is blanked first so the assertion below proves choosing a slot rewrites it.
            Find<ListView>("lvBasics").Items[2].SubItems[1].Text = "";
            // Index 2 is slot 3, as the labels and the direct read of slot 3 confirm.
            Choose("cbbSlot", 2);
            Assert.Equal("100", Cell("lvBasics", 2, 1));
            foreach (string label in new[] { "lbMode", "lbLPF", "lbFreq", "lbReadings", "lbDI" })
                Assert.Equal("3", Find<Label>(label).Text);

            Click("button1");
            Choose("cbbOpMode", (int)OperationMode.Frequency);
            Click("button4");
            OperationMode onSlot3 = OperationMode.Up, onSlot1 = OperationMode.Up;
            // The set went only to slot 3; slot 1 keeps its default Up.
            i8084W.ReadOperationMode(3, 0, ref onSlot3);
            i8084W.ReadOperationMode(1, 0, ref onSlot1);
            Assert.Equal(new[] { OperationMode.Frequency, OperationMode.Up }, new[] { onSlot3, onSlot1 });

            // Back on slot 1, its own modes are shown and choose how its channels are read.
            UseSignals("1 0 9 0 0", "3 0 0 40 0");
            Choose("cbbSlot", 0);
            Click("button9");
            Assert.Equal(new[] { "Up", "9" }, new[] { Cell("lvMode", 0, 1), Cell("lvReadings", 0, 2) });
        }

        [Fact]
        public void P3_EverySetButtonWaitsForInitialize()
        {
            // These are the set buttons for mode, active state, LPF status, LPF width, frequency
            // mode and timeout.
            foreach (string button in new[] { "button4", "button6", "button8", "button7", "button5", "button2" })
                Assert.Equal(NotInitialized, ClickForMessage(button));
            // The refused sets left the table at its default.
            Assert.Equal("Up", Cell("lvMode", 0, 1));

            Click("button1");
            Choose("cbbOpMode", (int)OperationMode.UpDown);
            // Null means no message box appeared once initialized.
            Assert.Null(ClickForMessage("button4"));
            Assert.Equal("UpDown", Cell("lvMode", 0, 1));
        }

        [Fact]
        public void P4_RecoverDefaultSettingBringsTheDefaultsBackIntoEveryTable()
        {
            Click("button1");
            Choose("cbbOpMode", (int)OperationMode.Frequency);
            Click("button4");
            Choose("cbbActiveState", (int)ActiveState.ActiveLow);
            Click("button6");
            Choose("cbbLPFStatus", (int)LPFStatus.Enabled);
            Click("button8");
            Type("tbLPFWidth", "500");
            Click("button7");
            Choose("cbbFreqMode", (int)FrequencyMode.HighSpeed);
            Click("button5");
            Type("tbFreqTimeout", "20");
            Click("button2");
            Assert.Equal(new[] { "Frequency", "ActiveLow", "Enabled", "500", "HighSpeed", "20", "Frequency" }, FirstChannelSettings());

            // The expected values match the defaults checked in P1.
            Click("button13");
            Assert.Equal(new[] { "Up", "ActiveHigh", "Disabled", "1", "Normal", "1000", "Up" }, FirstChannelSettings());
        }

        [Fact]
        public void P5_OperationModeIsReadBackIntoModeAndReadings()
        {
            Click("button1");
            Choose("cbbChannel", 2);
            Choose("cbbOpMode", (int)OperationMode.Quadrant);
            Click("button4");
            Assert.Equal("Quadrant", Cell("lvMode", 2, 1));
            Assert.Equal("Quadrant", Cell("lvReadings", 2, 1));
            Assert.Equal("Up", Cell("lvMode", 0, 1));
        }

        [Fact]
        public void P6_ActiveStateIsReadBack()
        {
            Click("button1");
            Choose("cbbChannel", 3);
            Choose("cbbActiveState", (int)ActiveState.ActiveLow);
            Click("button6");
            Assert.Equal("ActiveLow", Cell("lvMode", 3, 2));
            ActiveState state = ActiveState.ActiveHigh;
            i8084W.ReadActiveState(1, 3, ref state);
            Assert.Equal(ActiveState.ActiveLow, state);
        }

        [Fact]
        public void P7_TheFourChannelBoxesFollowOneAnother()
        {
            string[] boxes = { "cbbChannel", "cbbChannel_LPF", "cbbChannel_Freq", "cbbChannel_Readings" };
            for (int i = 0; i < boxes.Length; i++)
            {
                // Indexes 4 to 7 change every round, so each box in turn must carry its new
                // channel to all four; repeating one index would prove nothing.
                Choose(boxes[i], i + 4);
                foreach (string box in boxes)
                    Assert.Equal(i + 4, Find<ComboBox>(box).SelectedIndex);
            }
        }

        [Fact]
        public void P8_LowPassFilterStatusIsReadBack()
        {
            Click("button1");
            Choose("cbbChannel_LPF", 1);
            Choose("cbbLPFStatus", (int)LPFStatus.Enabled);
            Click("button8");
            Assert.Equal("Enabled", Cell("lvLPF", 1, 1));
            Assert.Equal("Disabled", Cell("lvLPF", 0, 1));
        }

        [Fact]
        public void P9_LowPassFilterWidthIsReadBack()
        {
            Click("button1");
            Choose("cbbChannel_LPF", 6);
            Type("tbLPFWidth", "32767");
            Click("button7");
            Assert.Equal("32767", Cell("lvLPF", 6, 2));
        }

        [Fact]
        public void P10_FrequencyModeIsReadBack()
        {
            Click("button1");
            Choose("cbbChannel_Freq", 7);
            Choose("cbbFreqMode", (int)FrequencyMode.HighSpeed);
            Click("button5");
            Assert.Equal("HighSpeed", Cell("lvFreq", 7, 1));
        }

        [Fact]
        public void P11_FrequencyTimeoutIsReadBack()
        {
            Click("button1");
            Choose("cbbChannel_Freq", 5);
            Type("tbFreqTimeout", "65535");
            Click("button2");
            Assert.Equal("65535", Cell("lvFreq", 5, 2));
        }

        [Fact]
        public void P12_ReadingsFollowEachChannelsMode()
        {
            // Expected column traced: Up keeps 4000000000 but 5000000000 (above 4294967295) shows
            // Overflow; UpDown shows -5; Quadrant with -3000000000 (below -2147483648) shows
            // Overflow; Normal frequency 123.6 shows 124 while HighSpeed 56.25 keeps its decimals.
            UseSignals("1 0 4000000000 0 0", "1 1 -5 0 0", "1 2 77 0 0", "1 3 -3000000000 0 0",
                       "1 4 0 123.6 0", "1 5 0 56.25 0", "1 6 5000000000 0 0", "1 7 12 0 0");
            Click("button1");
            OperationMode[] modes = { OperationMode.Up, OperationMode.UpDown, OperationMode.DirectionPulse, OperationMode.Quadrant,
                                      OperationMode.Frequency, OperationMode.Frequency, OperationMode.Up, OperationMode.Quadrant };
            for (int channel = 0; channel < 8; channel++)
            {
                Choose("cbbChannel", channel);
                Choose("cbbOpMode", (int)modes[channel]);
                Click("button4");
            }
            // Only channel 5 goes to HighSpeed, so channels 4 and 5 differ just in frequency mode.
            Choose("cbbChannel_Freq", 5);
            Choose("cbbFreqMode", (int)FrequencyMode.HighSpeed);
            Click("button5");

            Click("button9");
            Assert.Equal(new[] { "4000000000", "-5", "77", "Overflow", "124", "56.25", "Overflow", "12" }, Column("lvReadings", 2));
        }

        [Fact]
        public void P13_ClearStartsThatChannelsCountAgainFromZero()
        {
            UseSignals("1 0 100 0 0", "1 1 50 0 0");
            Choose("cbbChannel_Readings", 1);
            // Clears the channel chosen in cbbChannel_Readings (1). Afterwards channel 0 still
            // shows 130, never cleared, and channel 1 shows 58 - 50 = 8.
            Click("button3");
            UseSignals("1 0 130 0 0", "1 1 58 0 0");
            Click("button9");
            Assert.Equal(new[] { "130", "8" }, new[] { Cell("lvReadings", 0, 2), Cell("lvReadings", 1, 2) });
        }

        [Fact]
        public void P14_ClearAllStartsEveryCountOfTheSlotAgainFromZero()
        {
            UseSignals("1 0 100 0 0", "1 7 50 0 0", "2 0 9 0 0");
            // Clears every channel of slot 1: 130 - 100 = 30 and 58 - 50 = 8, while slot 2, read
            // directly, still gives 9.
            Click("button10");
            UseSignals("1 0 130 0 0", "1 7 58 0 0", "2 0 9 0 0");
            Click("button9");
            Assert.Equal(new[] { "30", "8" }, new[] { Cell("lvReadings", 0, 2), Cell("lvReadings", 7, 2) });
            uint count = 0;
            CountStatus status = CountStatus.Normal;
            i8084W.ReadCount(2, 0, ref count, ref status, OperationMode.Up);
            Assert.Equal(9u, count);
        }

        [Fact]
        public void P15_ReadDIShowsOneBitAChannel()
        {
            UseSignals("1 0 0 0 1", "1 2 0 0 1", "1 5 0 0 1");
            i8084W.SetActiveState(1, 1, ActiveState.ActiveLow);
            i8084W.SetActiveState(1, 5, ActiveState.ActiveLow);
            // Channels listed 0 to 7. Each bit is the level flipped where the channel is
            // ActiveLow: channel 0 high gives 1, channel 1 low but ActiveLow gives 1, channel 2
            // gives 1, channel 5 high but ActiveLow gives 0.
            Click("button11");
            Assert.Equal("11100000", string.Concat(Column("lvDI", 1)));
        }

        [Fact]
        public void P16_ReadFilteredDIShowsOneBitAChannel()
        {
            UseSignals("1 3 0 0 1", "1 7 0 0 1");
            i8084W.SetActiveState(1, 0, ActiveState.ActiveLow);
            Click("button12");
            // Channel 0 is low but ActiveLow, giving 1; channels 3 and 7 are high, giving 1.
            Assert.Equal("10010001", string.Concat(Column("lvDI", 2)));
            // Only the filtered read was clicked, so the unfiltered column stays empty.
            Assert.Equal("", Cell("lvDI", 0, 1));
        }

        [Fact]
        public void OutOfRangeWidthAndTimeoutShowTheRangeAndLeaveTheModuleUnchanged()
        {
            Click("button1");
            // Below 1, above 32767 and not a number all give the same range message.
            foreach (string width in new[] { "0", "40000", "" })
            {
                Type("tbLPFWidth", width);
                Assert.Equal(WidthRange, ClickForMessage("button7"));
            }
            Type("tbFreqTimeout", "70000");
            Assert.Equal(TimeoutRange, ClickForMessage("button2"));

            // After the refused sets the module still holds width 1 and timeout 1000, and the
            // tables show the same.
            uint us = 0;
            i8084W.ReadLowPassFilterInUs(1, 0, ref us);
            Assert.Equal(1u, us);
            Assert.Equal(1000, i8084W.ReadFrequencyTimeoutValue(1, 0));
            Assert.Equal(new[] { "1", "1000" }, new[] { Cell("lvLPF", 0, 2), Cell("lvFreq", 0, 2) });
        }
    }
}
