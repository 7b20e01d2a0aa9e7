using System;
using System.Collections.ObjectModel;
using System.Threading;

namespace InventoryControl.Service
{
    /// <summary>
    /// An ObservableCollection that may be changed from worker threads: every change runs on the
    /// thread that created it (the UI thread), so bound views see it safely.
    /// </summary>
    public class SynchronizedObservableCollection<T> : ObservableCollection<T>
    {
        readonly SynchronizationContext context = SynchronizationContext.Current;

        void Run(Action action)
        {
            if (context == null || SynchronizationContext.Current == context)
                action();
            else
                context.Send(_ => action(), null);
        }

        protected override void InsertItem(int index, T item) { Run(() => base.InsertItem(index, item)); }
        protected override void RemoveItem(int index) { Run(() => base.RemoveItem(index)); }
        protected override void SetItem(int index, T item) { Run(() => base.SetItem(index, item)); }
        protected override void MoveItem(int oldIndex, int newIndex) { Run(() => base.MoveItem(oldIndex, newIndex)); }
        protected override void ClearItems() { Run(() => base.ClearItems()); }
    }
}
