// Stand-in for Microsoft.Win32.TaskScheduler (the Windows Task Scheduler is not on these machines).
// Records each registered task as a text file (name, description, user, triggers, actions) in a folder:
// $TASKSCHEDULER_FOLDER, else <LocalApplicationData>/TaskScheduler. Lists them back and deletes them; runs nothing.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace Microsoft.Win32.TaskScheduler
{
    /// <summary>
    /// Flag enums, triggers, actions and the definition classes are plain property holders. A
    /// TaskFolder turns a definition into key=value lines: triggers are written through their
    /// ToString, and only ExecAction actions are written. The file name is the task name with
    /// invalid file-name characters replaced, so registering the same name again overwrites that
    /// file. Tasks rebuilds a fresh list from the files on every read.
    /// </summary>
    [Flags] public enum DaysOfTheWeek : short { Sunday = 1, Monday = 2, Tuesday = 4, Wednesday = 8, Thursday = 16, Friday = 32, Saturday = 64, AllDays = 127 }

    [Flags] public enum MonthsOfTheYear : short
    {
        January = 1, February = 2, March = 4, April = 8, May = 16, June = 32, July = 64, August = 128,
        September = 256, October = 512, November = 1024, December = 2048, AllMonths = 4095
    }

    [Flags] public enum WhichWeek : short { FirstWeek = 1, SecondWeek = 2, ThirdWeek = 4, FourthWeek = 8, LastWeek = 16, AllWeeks = 31 }

    public enum TaskLogonType { None, Password, S4U, InteractiveToken, Group, ServiceAccount, InteractiveTokenOrPassword }

    public class RepetitionPattern
    {
        public TimeSpan Duration { get; set; }
        public TimeSpan Interval { get; set; }
    }

    public abstract class Trigger
    {
        public DateTime StartBoundary { get; set; }
        public DateTime EndBoundary { get; set; } = DateTime.MaxValue;
        public RepetitionPattern Repetition { get; } = new RepetitionPattern();
        protected abstract string Detail { get; }
        public override string ToString()
        {
            string s = GetType().Name + " Start=" + StartBoundary.ToString("s") + (EndBoundary == DateTime.MaxValue ? "" : " End=" + EndBoundary.ToString("s"));
            if (Repetition.Interval != TimeSpan.Zero) s += " Every=" + Repetition.Interval + " For=" + Repetition.Duration;
            return s + Detail;
        }
    }

    public class BootTrigger : Trigger { protected override string Detail => ""; }

    public class TimeTrigger : Trigger { protected override string Detail => ""; }

    public class DailyTrigger : Trigger
    {
        public DailyTrigger(short daysInterval = 1) { DaysInterval = daysInterval; }
        public short DaysInterval { get; set; }
        protected override string Detail => " DaysInterval=" + DaysInterval;
    }

    public class WeeklyTrigger : Trigger
    {
        public WeeklyTrigger(DaysOfTheWeek daysOfWeek = DaysOfTheWeek.Sunday, short weeksInterval = 1) { DaysOfWeek = daysOfWeek; WeeksInterval = weeksInterval; }
        public DaysOfTheWeek DaysOfWeek { get; set; }
        public short WeeksInterval { get; set; }
        protected override string Detail => " DaysOfWeek=" + DaysOfWeek + " WeeksInterval=" + WeeksInterval;
    }

    public class MonthlyTrigger : Trigger
    {
        public MonthlyTrigger(int dayOfMonth = 1, MonthsOfTheYear monthsOfYear = MonthsOfTheYear.AllMonths) { DaysOfMonth = new[] { dayOfMonth }; MonthsOfYear = monthsOfYear; }
        public int[] DaysOfMonth { get; set; }
        public MonthsOfTheYear MonthsOfYear { get; set; }
        protected override string Detail => " DaysOfMonth=" + string.Join(",", DaysOfMonth) + " MonthsOfYear=" + MonthsOfYear;
    }

    public class MonthlyDOWTrigger : Trigger
    {
        public MonthlyDOWTrigger(DaysOfTheWeek daysOfWeek = DaysOfTheWeek.Sunday, MonthsOfTheYear monthsOfYear = MonthsOfTheYear.AllMonths, WhichWeek weeksOfMonth = WhichWeek.FirstWeek)
        { DaysOfWeek = daysOfWeek; MonthsOfYear = monthsOfYear; WeeksOfMonth = weeksOfMonth; }
        public DaysOfTheWeek DaysOfWeek { get; set; }
        public MonthsOfTheYear MonthsOfYear { get; set; }
        public WhichWeek WeeksOfMonth { get; set; }
        protected override string Detail => " DaysOfWeek=" + DaysOfWeek + " MonthsOfYear=" + MonthsOfYear + " WeeksOfMonth=" + WeeksOfMonth;
    }

    public abstract class Action { }

    public class ExecAction : Action
    {
        public ExecAction(string path = null, string arguments = null, string workingDirectory = null) { Path = path; Arguments = arguments; WorkingDirectory = workingDirectory; }
        public string Path { get; set; }
        public string Arguments { get; set; }
        public string WorkingDirectory { get; set; }
        /// <summary>The command line the task runs: program, a space, its arguments.</summary>
        public override string ToString() { return (Path + " " + Arguments).Trim(); }
    }

    public class RegistrationInfo
    {
        public string Description { get; set; }
        public string Author { get; set; }
    }

    public class TaskPrincipal
    {
        public string UserId { get; set; }
        public TaskLogonType LogonType { get; set; }
    }

    public class TaskDefinition
    {
        public RegistrationInfo RegistrationInfo { get; } = new RegistrationInfo();
        public TaskPrincipal Principal { get; } = new TaskPrincipal();
        public List<Trigger> Triggers { get; } = new List<Trigger>();
        public List<Action> Actions { get; } = new List<Action>();
    }

    public class Task
    {
        internal Task(string name, TaskDefinition definition) { Name = name; Definition = definition; }
        public string Name { get; }
        public TaskDefinition Definition { get; }
    }

    public class TaskFolder
    {
        readonly string sFolder;
        internal TaskFolder(string folder) { sFolder = folder; }

        static string FileName(string name) { return string.Concat(name.Select(c => Path.GetInvalidFileNameChars().Contains(c) ? '_' : c)) + ".task"; }

        public Task RegisterTaskDefinition(string path, TaskDefinition definition)
        {
            Directory.CreateDirectory(sFolder);
            var lines = new List<string> { "Name=" + path, "Description=" + definition.RegistrationInfo.Description, "Author=" + definition.RegistrationInfo.Author,
                "UserId=" + definition.Principal.UserId, "LogonType=" + definition.Principal.LogonType };
            lines.AddRange(definition.Triggers.Select(t => "Trigger=" + t));
            lines.AddRange(definition.Actions.OfType<ExecAction>().Select(a => "Action=" + a.Path + "\t" + a.Arguments + "\t" + a.WorkingDirectory));
            File.WriteAllLines(Path.Combine(sFolder, FileName(path)), lines);
            return new Task(path, definition);
        }

        /// <summary>
        /// In this stub, a missing task file is ignored, because File.Delete does not throw when
        /// the file is absent (it does throw when the folder is absent). The library's DeleteTask
        /// throws FileNotFoundException for an unknown task by default.
        /// </summary>
        public void DeleteTask(string name) { File.Delete(Path.Combine(sFolder, FileName(name))); }

        /// <summary>The recorded tasks, read back from their files (name, registration, principal, actions; trigger lines stay in the file).</summary>
        public IEnumerable<Task> Tasks
        {
            get
            {
                var tasks = new List<Task>();
                if (!Directory.Exists(sFolder)) return tasks;
                foreach (string sFile in Directory.GetFiles(sFolder, "*.task").OrderBy(f => f))
                {
                    var td = new TaskDefinition(); string sName = null;
                    foreach (string sLine in File.ReadAllLines(sFile))
                    {
                        int i = sLine.IndexOf('='); if (i < 0) continue;
                        string k = sLine.Substring(0, i), v = sLine.Substring(i + 1);
                        switch (k)
                        {
                            case "Name": sName = v; break;
                            case "Description": td.RegistrationInfo.Description = v; break;
                            case "Author": td.RegistrationInfo.Author = v; break;
                            case "UserId": td.Principal.UserId = v; break;
                            case "LogonType": td.Principal.LogonType = (TaskLogonType)Enum.Parse(typeof(TaskLogonType), v); break;
                            case "Action": var a = v.Split('\t'); td.Actions.Add(new ExecAction(a[0], a.Length > 1 ? a[1] : "", a.Length > 2 ? a[2] : "")); break;
                        }
                    }
                    tasks.Add(new Task(sName ?? Path.GetFileNameWithoutExtension(sFile), td));
                }
                return tasks;
            }
        }
    }

    public class TaskService : IDisposable
    {
        public TaskService()
        {
            string sFolder = Environment.GetEnvironmentVariable("TASKSCHEDULER_FOLDER");
            if (string.IsNullOrEmpty(sFolder)) sFolder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "TaskScheduler");
            RootFolder = new TaskFolder(sFolder);
        }
        public TaskFolder RootFolder { get; }
        public TaskDefinition NewTask() { return new TaskDefinition(); }
        /// <summary>
        /// Empty in this stub, whereas the library's TaskService releases its connection to the
        /// Task Scheduler service here.
        /// </summary>
        public void Dispose() { }
    }
}
