// STAND-IN for the Windows Task Scheduler library (namespace TaskScheduler), which no registry
// serves. It holds only the members that DialogSchedule and DialogDeleteSchedule call. Tasks are
// kept for real as one XML file each in a folder: the environment variable TASKSCHEDULER_FOLDER,
// else a TaskScheduler folder under the user's local application data. Nothing is run.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Diagnostics;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Xml.Linq;

namespace TaskScheduler
{
    [Flags]
    public enum DaysOfTheWeek : short
    {
        Sunday = 0x1,
        Monday = 0x2,
        Tuesday = 0x4,
        Wednesday = 0x8,
        Thursday = 0x10,
        Friday = 0x20,
        Saturday = 0x40,
    }

    [Flags]
    public enum TaskFlags
    {
        Interactive = 0x1,
    }

    /// <summary>The machine's scheduled tasks.</summary>
    public class Scheduler
    {
        public Scheduler()
        {
            string folder = Environment.GetEnvironmentVariable("TASKSCHEDULER_FOLDER");
            if (string.IsNullOrEmpty(folder))
            {
                folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "TaskScheduler");
            }
            Tasks = new TaskList(folder);
        }

        public TaskList Tasks { get; private set; }
    }

    /// <summary>The saved tasks, walked in name order, and looked up by name.</summary>
    public class TaskList : IEnumerable<Task>
    {
        private readonly string folder;

        internal TaskList(string folder)
        {
            this.folder = folder;
        }

        /// <summary>The saved task of that name, or null.</summary>
        public Task this[string name]
        {
            get
            {
                string file = Task.FileOf(folder, name);
                return File.Exists(file) ? Task.Load(folder, file) : null;
            }
        }

        /// <summary>A new task of that name; it is kept once it is saved.</summary>
        public Task NewTask(string name)
        {
            return new Task(folder, name);
        }

        /// <summary>Removes the saved task; returns false when there is none.</summary>
        public bool Delete(string name)
        {
            string file = Task.FileOf(folder, name);
            if (!File.Exists(file))
            {
                return false;
            }
            File.Delete(file);
            return true;
        }

        public IEnumerator<Task> GetEnumerator()
        {
            if (!Directory.Exists(folder))
            {
                return Enumerable.Empty<Task>().GetEnumerator();
            }
            return Directory.GetFiles(folder, "*.job").OrderBy(f => f, StringComparer.Ordinal)
                .Select(f => Task.Load(folder, f)).GetEnumerator();
        }

        IEnumerator IEnumerable.GetEnumerator()
        {
            return GetEnumerator();
        }
    }

    /// <summary>A scheduled program with its triggers.</summary>
    public class Task
    {
        private readonly string folder;

        internal Task(string folder, string name)
        {
            this.folder = folder;
            Name = name;
            Triggers = new List<Trigger>();
            MaxRunTime = TimeSpan.FromHours(72);
            Priority = ProcessPriorityClass.Normal;
        }

        public string Name { get; private set; }
        public string ApplicationName { get; set; }
        public string Parameters { get; set; }
        public string Comment { get; set; }
        public string Creator { get; set; }
        public string WorkingDirectory { get; set; }
        public TaskFlags Flags { get; set; }
        public TimeSpan MaxRunTime { get; set; }
        public ProcessPriorityClass Priority { get; set; }
        public List<Trigger> Triggers { get; private set; }
        public string AccountName { get; private set; }

        /// <summary>The account the task runs under. The password is checked by no one here and kept nowhere.</summary>
        public void SetAccountInformation(string accountName, string password)
        {
            AccountName = accountName;
        }

        /// <summary>Writes the task to its file; without an account name it fails.</summary>
        public void Save()
        {
            if (string.IsNullOrEmpty(AccountName))
            {
                throw new InvalidOperationException("The task has no account to run under.");
            }
            Directory.CreateDirectory(folder);
            new XElement("Task",
                new XAttribute("Name", Name),
                new XAttribute("ApplicationName", ApplicationName ?? ""),
                new XAttribute("Parameters", Parameters ?? ""),
                new XAttribute("Comment", Comment ?? ""),
                new XAttribute("Creator", Creator ?? ""),
                new XAttribute("WorkingDirectory", WorkingDirectory ?? ""),
                new XAttribute("Flags", Flags),
                new XAttribute("MaxRunTime", MaxRunTime),
                new XAttribute("Priority", Priority),
                new XAttribute("AccountName", AccountName),
                Triggers.Select(t => t.ToXml())).Save(FileOf(folder, Name));
        }

        internal static string FileOf(string folder, string name)
        {
            return Path.Combine(folder, name + ".job");
        }

        internal static Task Load(string folder, string file)
        {
            XElement x = XElement.Load(file);
            Task task = new Task(folder, (string)x.Attribute("Name"));
            task.ApplicationName = (string)x.Attribute("ApplicationName");
            task.Parameters = (string)x.Attribute("Parameters");
            task.Comment = (string)x.Attribute("Comment");
            task.Creator = (string)x.Attribute("Creator");
            task.WorkingDirectory = (string)x.Attribute("WorkingDirectory");
            task.Flags = (TaskFlags)Enum.Parse(typeof(TaskFlags), (string)x.Attribute("Flags"));
            task.MaxRunTime = (TimeSpan)x.Attribute("MaxRunTime");
            task.Priority = (ProcessPriorityClass)Enum.Parse(typeof(ProcessPriorityClass), (string)x.Attribute("Priority"));
            task.AccountName = (string)x.Attribute("AccountName");
            task.Triggers.AddRange(x.Elements().Select(Trigger.FromXml));
            return task;
        }
    }

    /// <summary>When a task starts.</summary>
    public abstract class Trigger
    {
        internal abstract XElement ToXml();

        /// <summary>A time of day that no clock shows is refused, as the scheduler refuses it.</summary>
        internal static void CheckTime(short hour, short minute)
        {
            if (hour < 0 || hour > 23)
            {
                throw new ArgumentOutOfRangeException("hour", hour, "The hour must be from 0 to 23.");
            }
            if (minute < 0 || minute > 59)
            {
                throw new ArgumentOutOfRangeException("minutes", minute, "The minute must be from 0 to 59.");
            }
        }

        internal static Trigger FromXml(XElement x)
        {
            short hour = (short)((int?)x.Attribute("Hour") ?? 0);
            short minute = (short)((int?)x.Attribute("Minute") ?? 0);
            switch (x.Name.LocalName)
            {
                case "RunOnce":
                    return new RunOnceTrigger(DateTime.Parse((string)x.Attribute("Start"), CultureInfo.InvariantCulture));
                case "OnLogon":
                    return new OnLogonTrigger();
                case "Daily":
                    return new DailyTrigger(hour, minute, (short)(int)x.Attribute("DaysInterval"));
                case "Weekly":
                    return new WeeklyTrigger(hour, minute, (DaysOfTheWeek)Enum.Parse(typeof(DaysOfTheWeek), (string)x.Attribute("Days")));
                default:
                    return new MonthlyTrigger(hour, minute, ((string)x.Attribute("Days")).Split(' ').Select(int.Parse).ToArray());
            }
        }
    }

    /// <summary>Once, at a given time.</summary>
    public class RunOnceTrigger : Trigger
    {
        public RunOnceTrigger(DateTime startTime)
        {
            StartTime = startTime;
        }

        public DateTime StartTime { get; private set; }

        internal override XElement ToXml()
        {
            return new XElement("RunOnce", new XAttribute("Start", StartTime.ToString("s", CultureInfo.InvariantCulture)));
        }
    }

    /// <summary>Whenever a user logs on.</summary>
    public class OnLogonTrigger : Trigger
    {
        internal override XElement ToXml()
        {
            return new XElement("OnLogon");
        }
    }

    /// <summary>Every DaysInterval days at Hour:Minute.</summary>
    public class DailyTrigger : Trigger
    {
        public DailyTrigger(short hour, short minutes, short daysInterval)
        {
            CheckTime(hour, minutes);
            Hour = hour;
            Minute = minutes;
            DaysInterval = daysInterval;
        }

        public short Hour { get; private set; }
        public short Minute { get; private set; }
        public short DaysInterval { get; private set; }

        internal override XElement ToXml()
        {
            return new XElement("Daily", new XAttribute("Hour", Hour), new XAttribute("Minute", Minute), new XAttribute("DaysInterval", DaysInterval));
        }
    }

    /// <summary>Every week on the given days at Hour:Minute.</summary>
    public class WeeklyTrigger : Trigger
    {
        public WeeklyTrigger(short hour, short minutes, DaysOfTheWeek daysOfTheWeek)
        {
            CheckTime(hour, minutes);
            Hour = hour;
            Minute = minutes;
            WeekDays = daysOfTheWeek;
        }

        public short Hour { get; private set; }
        public short Minute { get; private set; }
        public DaysOfTheWeek WeekDays { get; private set; }

        internal override XElement ToXml()
        {
            return new XElement("Weekly", new XAttribute("Hour", Hour), new XAttribute("Minute", Minute), new XAttribute("Days", WeekDays));
        }
    }

    /// <summary>Every month on the given days at Hour:Minute.</summary>
    public class MonthlyTrigger : Trigger
    {
        public MonthlyTrigger(short hour, short minutes, int[] daysOfMonth)
        {
            CheckTime(hour, minutes);
            Hour = hour;
            Minute = minutes;
            Days = daysOfMonth;
        }

        public short Hour { get; private set; }
        public short Minute { get; private set; }
        public int[] Days { get; private set; }

        internal override XElement ToXml()
        {
            return new XElement("Monthly", new XAttribute("Hour", Hour), new XAttribute("Minute", Minute), new XAttribute("Days", string.Join(" ", Days)));
        }
    }
}
