// Stand-in for DevComponents DotNetBar: DateTimeInput on a WinForms DateTimePicker.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.Editors
{
    public enum eDateTimePickerFormat { Long, Short, Time, LongTime, ShortTime, Custom }

    /// <summary>Settings of an editor's side button.</summary>
    public class InputButtonSettings
    {
        private readonly Action changed;
        private bool visible;
        private bool enabled = true;
        private System.Drawing.Image image;

        internal InputButtonSettings() { }
        internal InputButtonSettings(Action changed) { this.changed = changed; }

        public DevComponents.DotNetBar.eShortcut Shortcut { get; set; }
        public bool Visible { get { return visible; } set { visible = value; changed?.Invoke(); } }
        public bool Enabled { get { return enabled; } set { enabled = value; changed?.Invoke(); } }
        public System.Drawing.Image Image { get { return image; } set { image = value; changed?.Invoke(); } }
    }
}

namespace DevComponents.Editors.DateTimeAdv
{
    using DevComponents.DotNetBar;

    /// <summary>Look of the drop-down calendar: the picker's own calendar is used, these are kept values.</summary>
    public class MonthCalendarAdv
    {
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public ElementStyle CommandsBackgroundStyle { get; } = new ElementStyle();
        public ElementStyle NavigationBackgroundStyle { get; } = new ElementStyle();
        public DateTime[] AnnuallyMarkedDates { get; set; } = new DateTime[0];
        public DateTime[] MarkedDates { get; set; } = new DateTime[0];
        public DateTime[] MonthlyMarkedDates { get; set; } = new DateTime[0];
        public DayOfWeek[] WeeklyMarkedDays { get; set; } = new DayOfWeek[0];
        public Size CalendarDimensions { get; set; }
        public bool ClearButtonVisible { get; set; }
        public bool TodayButtonVisible { get; set; }
        public DateTime DisplayMonth { get; set; }
        public DayOfWeek FirstDayOfWeek { get; set; }
        public bool Visible { get; set; }
    }

    public class DateTimeInput : DateTimePicker, System.ComponentModel.ISupportInitialize
    {
        private eDateTimePickerFormat format = eDateTimePickerFormat.Short;

        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        /// <summary>
        /// Built with no change callback, so setting ButtonDropDown.Visible to false leaves the
        /// picker's drop-down arrow shown, unlike DotNetBar, where it hides the drop-down button.
        /// </summary>
        public InputButtonSettings ButtonDropDown { get; } = new InputButtonSettings();
        public MonthCalendarAdv MonthCalendar { get; } = new MonthCalendarAdv();
        public eDotNetBarStyle Style { get; set; }
        /// <summary>
        /// Only a stored flag here: setting it neither opens nor closes the calendar, while
        /// DotNetBar shows or hides the popup calendar.
        /// </summary>
        public bool IsPopupCalendarOpen { get; set; }

        public new eDateTimePickerFormat Format
        {
            get { return format; }
            set
            {
                format = value;
                switch (value)
                {
                    case eDateTimePickerFormat.Long: base.Format = DateTimePickerFormat.Long; break;
                    case eDateTimePickerFormat.Short: base.Format = DateTimePickerFormat.Short; break;
                    case eDateTimePickerFormat.Time:
                    case eDateTimePickerFormat.LongTime: base.Format = DateTimePickerFormat.Time; break;
                    case eDateTimePickerFormat.ShortTime: base.Format = DateTimePickerFormat.Custom; CustomFormat = "HH:mm"; break;
                    default: base.Format = DateTimePickerFormat.Custom; break;
                }
            }
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
