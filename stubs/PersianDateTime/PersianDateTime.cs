// Stands in for the PersianDateTime library: a date and time shown in the Persian (solar hijri)
// calendar. The program calls Now and ToString.
using System;
using System.Globalization;

public class PersianDateTime
{
    static readonly PersianCalendar Calendar = new PersianCalendar();
    readonly DateTime value;

    public PersianDateTime(DateTime value) => this.value = value;

    public static PersianDateTime Now => new PersianDateTime(DateTime.Now);

    // yyyy/MM/dd HH:mm:ss in the Persian calendar, e.g. 1405/09/23 14:05:09.
    public override string ToString() =>
        string.Format("{0:0000}/{1:00}/{2:00} {3:00}:{4:00}:{5:00}",
            Calendar.GetYear(value), Calendar.GetMonth(value), Calendar.GetDayOfMonth(value),
            value.Hour, value.Minute, value.Second);
}
