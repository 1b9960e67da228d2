// Part of the Outlook stand-in: a calendar folder read from and written to an iCalendar (.ics) file;
// the sender's tag (Mileage) and busy status travel in X- lines so they come back when read.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Text;

namespace Outlook
{
    internal static class ICalendarFile
    {
        private const string DateFormat = "yyyyMMdd", TimeFormat = "yyyyMMdd'T'HHmmss";
        private static readonly string[] Frequencies = { "DAILY", "WEEKLY", "MONTHLY", "MONTHLY", "", "YEARLY", "YEARLY" };

        public static List<AppointmentItem> Read(MAPIFolder folder)
        {
            var items = new List<AppointmentItem>();
            if (!File.Exists(folder.file))
                return items;
            AppointmentItem item = null;
            foreach (string line in File.ReadAllLines(folder.file, Encoding.UTF8))
            {
                int colon = line.IndexOf(':');
                if (colon < 0) continue;
                string name = line.Substring(0, colon), value = line.Substring(colon + 1);
                string key = name.Split(';')[0].ToUpperInvariant();
                if (key == "BEGIN" && value == "VEVENT") { item = new AppointmentItem(folder); continue; }
                if (item == null) continue;
                switch (key)
                {
                    case "END": if (value == "VEVENT") { items.Add(item); item = null; } break;
                    case "UID": item.Uid = value; break;
                    case "DTSTART": item.Start = ParseTime(value); item.AllDayEvent = value.Length == DateFormat.Length; break;
                    case "DTEND": item.End = ParseTime(value); break;
                    case "SUMMARY": item.Subject = Unescape(value); break;
                    case "DESCRIPTION": item.Body = Unescape(value); break;
                    case "LOCATION": item.Location = Unescape(value); break;
                    case "LAST-MODIFIED": item.LastModificationTime = ParseTime(value); break;
                    case "X-MILEAGE": item.Mileage = Unescape(value); break;
                    case "X-BUSYSTATUS": item.BusyStatus = int.Parse(value); break;
                    // Only the frequency is kept, so month-nth and year-nth patterns (3 and 6)
                    // come back as monthly (2) and yearly (5), and an unknown frequency comes back
                    // as daily, where Outlook keeps the pattern's type and its other settings.
                    case "RRULE": item.GetRecurrencePattern().RecurrenceType = Math.Max(0, Array.IndexOf(Frequencies, value.Replace("FREQ=", "").Split(';')[0])); break;
                }
            }
            return items;
        }

        public static void Write(string file, List<AppointmentItem> items)
        {
            var sb = new StringBuilder();
            sb.Append("BEGIN:VCALENDAR\r\nVERSION:2.0\r\nPRODID:-//Outlook stand-in//EN\r\n");
            foreach (var item in items)
            {
                string format = item.AllDayEvent ? DateFormat : TimeFormat, value = item.AllDayEvent ? ";VALUE=DATE" : "";
                sb.Append("BEGIN:VEVENT\r\n");
                sb.Append("UID:").Append(item.Uid).Append("\r\n");
                sb.Append("DTSTAMP:").Append(DateTime.UtcNow.ToString(TimeFormat, CultureInfo.InvariantCulture)).Append("Z\r\n");
                sb.Append("DTSTART").Append(value).Append(':').Append(item.Start.ToString(format, CultureInfo.InvariantCulture)).Append("\r\n");
                sb.Append("DTEND").Append(value).Append(':').Append(item.End.ToString(format, CultureInfo.InvariantCulture)).Append("\r\n");
                sb.Append("SUMMARY:").Append(Escape(item.Subject)).Append("\r\n");
                sb.Append("DESCRIPTION:").Append(Escape(item.Body)).Append("\r\n");
                sb.Append("LOCATION:").Append(Escape(item.Location)).Append("\r\n");
                sb.Append("LAST-MODIFIED:").Append(item.LastModificationTime.ToUniversalTime().ToString(TimeFormat, CultureInfo.InvariantCulture)).Append("Z\r\n");
                sb.Append("TRANSP:").Append(item.BusyStatus == 0 ? "TRANSPARENT" : "OPAQUE").Append("\r\n");
                sb.Append("X-BUSYSTATUS:").Append(item.BusyStatus).Append("\r\n");
                sb.Append("X-MILEAGE:").Append(Escape(item.Mileage)).Append("\r\n");
                if (item.Recurrence != null)
                    sb.Append("RRULE:FREQ=").Append(Frequencies[item.Recurrence.RecurrenceType]).Append("\r\n");
                sb.Append("END:VEVENT\r\n");
            }
            sb.Append("END:VCALENDAR\r\n");
            Directory.CreateDirectory(Path.GetDirectoryName(file));
            File.WriteAllText(file, sb.ToString(), new UTF8Encoding(false));
        }

        private static DateTime ParseTime(string value)
        {
            if (value.EndsWith("Z"))
                return DateTime.SpecifyKind(DateTime.ParseExact(value.TrimEnd('Z'), TimeFormat, CultureInfo.InvariantCulture), DateTimeKind.Utc).ToLocalTime();
            return DateTime.ParseExact(value, value.Length == DateFormat.Length ? DateFormat : TimeFormat, CultureInfo.InvariantCulture);
        }

        private static string Escape(string text)
        {
            return (text ?? "").Replace("\\", "\\\\").Replace(";", "\\;").Replace(",", "\\,").Replace("\r\n", "\\n").Replace("\n", "\\n");
        }

        private static string Unescape(string text)
        {
            var sb = new StringBuilder();
            for (int i = 0; i < text.Length; i++)
            {
                if (text[i] == '\\' && i + 1 < text.Length)
                {
                    char next = text[++i];
                    sb.Append(next == 'n' || next == 'N' ? Environment.NewLine : next.ToString());
                }
                else sb.Append(text[i]);
            }
            return sb.ToString();
        }
    }
}
