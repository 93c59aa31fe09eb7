using System;
using System.Collections.Generic;
using System.Threading;

namespace Welrarel.EventManager
{
    /// <summary>
    /// A job that fires once a day at the time of day of its first run
    /// </summary>
    public class DailySchedule
    {
        internal readonly string Name;
        internal readonly DateTime FirstRun;
        public event Action<string> OnTrigger;

        public DailySchedule(string name, DateTime firstRun)
        {
            Name = name;
            FirstRun = firstRun;
        }

        internal void Fire()
        {
            OnTrigger?.Invoke(Name);
        }
    }

    /// <summary>
    /// Runs the schedules added on background threads, every 24 hours from their first run
    /// (the next one of that time of day when it has passed)
    /// </summary>
    public static class Scheduler
    {
        private static readonly List<Timer> _timers = new List<Timer>();

        public static void AddSchedule(DailySchedule schedule)
        {
            long ticks = (schedule.FirstRun - DateTime.Now).Ticks;
            if (ticks < 0)
                ticks = ticks % TimeSpan.TicksPerDay + TimeSpan.TicksPerDay;
            lock (_timers)
                _timers.Add(new Timer(s => schedule.Fire(), null, TimeSpan.FromTicks(ticks), TimeSpan.FromDays(1)));
        }
    }
}
