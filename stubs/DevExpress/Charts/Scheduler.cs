// Stand-in for DevExpress (DevExpress.XtraScheduler): the date navigator is a Windows Forms month
// calendar; picking a day sets DateTime and raises EditDateModified.
using System;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraScheduler
{
    public class DateNavigator : MonthCalendar, ISupportInitialize
    {
        public DateNavigator()
        {
            MaxSelectionCount = 1;
            DateSelected += (s, e) => EditDateModified?.Invoke(this, EventArgs.Empty);
        }

        /// <summary>Settings of the time editor the navigator shows (kept for the designer code).</summary>
        public RepositoryItemTimeEdit CalendarTimeProperties { get; } = new RepositoryItemTimeEdit();

        public DateTime DateTime
        {
            get => SelectionStart.Date;
            set => SetDate(value < MinDate ? MinDate : value > MaxDate ? MaxDate : value);
        }

        public new DayOfWeek FirstDayOfWeek
        {
            get => base.FirstDayOfWeek == Day.Default ? System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek : (DayOfWeek)(((int)base.FirstDayOfWeek + 1) % 7);
            set => base.FirstDayOfWeek = (Day)(((int)value + 6) % 7);
        }

        /// <summary>Raised when the user picks a date.</summary>
        public event EventHandler EditDateModified;

        public void BeginInit() { }
        public void EndInit() { }
    }
}
