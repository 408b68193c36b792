// Stands in for DevExpress.XtraScheduler: a data storage holding appointments, labels and statuses, and a
// scheduler control showing the storage's appointments as a list (start, end, subject, location, description,
// coloured by label) that reports the selected appointments, raises Click, PopupMenuShowing and
// CustomizeAppointmentFlyout, moves to a date and prints. The designer's view settings are plain properties.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using System.Linq;
using System.Text;
using System.Windows.Forms;

namespace DevExpress.XtraScheduler
{
    /// <summary>
    /// Imitates the scheduler library with a data storage and a list-based control. The storage's
    /// appointment list raises the data storage's AppointmentsChanged event on every Add, Remove or
    /// Clear, and whenever an added appointment's subject, location, description, start, end, label
    /// or status changes. The control subscribes to that event and rebuilds a details ListView
    /// sorted by start, colouring rows by label. Once the control's handle exists, rebuilds are
    /// queued once through BeginInvoke, and selected appointments stay selected across a rebuild.
    /// Right-click, hover and printing all work on that list rather than on a drawn calendar.
    /// </summary>
    public enum AppointmentType { Normal, Pattern, Occurrence, ChangedOccurrence, DeletedOccurrence }
    public enum SchedulerViewType { Day, Week, Month, Timeline, WorkWeek, FullWeek, Gantt, Year, Agenda }
    public enum UsedAppointmentType { None, Recurring, NonRecurring, All, Custom }
    public enum AppointmentConflictsMode { Allowed, Forbidden, Custom }
    public enum AppointmentStatusDisplayType { Never, Time, Bounds }
    public enum AppointmentTimeDisplayType { Auto, Clock, Text }
    public enum AppointmentTimeVisibility { Auto, Always, Never }
    public enum SchedulerViewStatusDisplayType { Never, Time, Bounds }

    public class WorkTimeInterval
    {
        public WorkTimeInterval() { }
        public WorkTimeInterval(TimeSpan start, TimeSpan end) { Start = start; End = end; }
        public TimeSpan Start { get; set; }
        public TimeSpan End { get; set; }
    }
    public class TimeRuler
    {
        public string Caption { get; set; }
        public bool Visible { get; set; } = true;
    }

    public class AppointmentCustomFieldMapping
    {
        public AppointmentCustomFieldMapping() { }
        public AppointmentCustomFieldMapping(string name, string member) { Name = name; Member = member; }
        public string Name { get; set; }
        public string Member { get; set; }
    }
    public class AppointmentLabelCustomFieldMapping : AppointmentCustomFieldMapping { }
    public class CustomFieldMappingCollection<T> : List<T> { }

    /// <summary>The custom field values of an appointment, by position or by mapping name.</summary>
    public class CustomFieldCollection
    {
        readonly List<KeyValuePair<string, object>> fields = new List<KeyValuePair<string, object>>();
        internal CustomFieldCollection(IEnumerable<string> names) { foreach (var n in names) fields.Add(new KeyValuePair<string, object>(n, null)); }
        public int Count { get { return fields.Count; } }
        public object this[object key]
        {
            get { int i = IndexOf(key); return i < 0 ? null : fields[i].Value; }
            set
            {
                int i = IndexOf(key);
                if (i >= 0) fields[i] = new KeyValuePair<string, object>(fields[i].Key, value);
                else if (key is int) { while (fields.Count <= (int)key) fields.Add(new KeyValuePair<string, object>(null, null)); fields[(int)key] = new KeyValuePair<string, object>(null, value); }
                else fields.Add(new KeyValuePair<string, object>(Convert.ToString(key), value));
            }
        }
        int IndexOf(object key) { if (key is int) return (int)key < fields.Count ? (int)key : -1; var s = Convert.ToString(key); return fields.FindIndex(f => f.Key == s); }
    }

    /// <summary>One appointment: a period with subject, location, description, label and status.</summary>
    public class Appointment
    {
        string subject, location, description;
        DateTime start, end;
        object labelKey, statusKey;
        internal Action Changed;
        internal Appointment(AppointmentType type, DateTime start, DateTime end, IEnumerable<string> fieldNames)
        { Type = type; this.start = start; this.end = end; CustomFields = new CustomFieldCollection(fieldNames); }
        public AppointmentType Type { get; private set; }
        public CustomFieldCollection CustomFields { get; private set; }
        public object Id { get; set; }
        public string Subject { get { return subject; } set { subject = value; Notify(); } }
        public string Location { get { return location; } set { location = value; Notify(); } }
        public string Description { get { return description; } set { description = value; Notify(); } }
        public DateTime Start { get { return start; } set { start = value; Notify(); } }
        public DateTime End { get { return end; } set { end = value; Notify(); } }
        public TimeSpan Duration { get { return end - start; } }
        public bool AllDay { get; set; }
        public object LabelKey { get { return labelKey; } set { labelKey = value; Notify(); } }
        public object StatusKey { get { return statusKey; } set { statusKey = value; Notify(); } }
        void Notify() { if (Changed != null) Changed(); }
    }

    public class AppointmentBaseCollection : List<Appointment> { }

    public class AppointmentMappingInfo
    {
        public string Start { get; set; }
        public string End { get; set; }
        public string Subject { get; set; }
        public string Location { get; set; }
        public string Description { get; set; }
        public string Label { get; set; }
        public string Status { get; set; }
        public string AllDay { get; set; }
        public string Type { get; set; }
        public string AppointmentId { get; set; }
    }

    public class UserInterfaceObject
    {
        internal UserInterfaceObject(object id, string displayName, string menuCaption) { Id = id; DisplayName = displayName; MenuCaption = menuCaption; }
        public object Id { get; private set; }
        public string DisplayName { get; set; }
        public string MenuCaption { get; set; }
    }
    public class AppointmentLabel : UserInterfaceObject
    {
        internal AppointmentLabel(object id, Color color, string displayName, string menuCaption) : base(id, displayName, menuCaption) { Color = color; }
        public Color Color { get; set; }
    }
    public class AppointmentStatus : UserInterfaceObject
    {
        internal AppointmentStatus(object id, Color color, Brush brush, string displayName, string menuCaption) : base(id, displayName, menuCaption) { Color = color; Brush = brush; }
        public Color Color { get; set; }
        public Brush Brush { get; set; }
    }

    public class AppointmentLabelStorage
    {
        public List<AppointmentLabel> Items { get; } = new List<AppointmentLabel>();
        public CustomFieldMappingCollection<AppointmentCustomFieldMapping> CustomFieldMappings { get; } = new CustomFieldMappingCollection<AppointmentCustomFieldMapping>();
        public int Count { get { return Items.Count; } }
        public void Clear() { Items.Clear(); }
        public AppointmentLabel Add(Color color, string displayName, string menuCaption) { var l = new AppointmentLabel(Items.Count, color, displayName, menuCaption); Items.Add(l); return l; }
        public AppointmentLabel Add(Color color, string displayName) { return Add(color, displayName, displayName); }
        public AppointmentLabel CreateNewLabel(object id, string displayName, string menuCaption, Color color)
        {
            var l = new AppointmentLabel(id, color, displayName, menuCaption); Items.Add(l); return l;
        }
        internal AppointmentLabel Find(object id) { return id == null ? null : Items.FirstOrDefault(l => Equals(l.Id, id)); }
    }
    public class AppointmentStatusStorage
    {
        public List<AppointmentStatus> Items { get; } = new List<AppointmentStatus>();
        public int Count { get { return Items.Count; } }
        public void Clear() { Items.Clear(); }
        public AppointmentStatus Add(Color color, string displayName, string menuCaption) { var s = new AppointmentStatus(Items.Count, color, null, displayName, menuCaption); Items.Add(s); return s; }
        public AppointmentStatus Add(Brush brush, string displayName, string menuCaption) { var s = new AppointmentStatus(Items.Count, Color.Empty, brush, displayName, menuCaption); Items.Add(s); return s; }
        internal AppointmentStatus Find(object id) { return id == null ? null : Items.FirstOrDefault(l => Equals(l.Id, id)); }
    }

    /// <summary>The appointments of a storage; any change tells the storage's controls to show it again.</summary>
    public class AppointmentStorage : IEnumerable<Appointment>
    {
        readonly SchedulerDataStorage owner;
        readonly List<Appointment> items = new List<Appointment>();
        internal AppointmentStorage(SchedulerDataStorage owner) { this.owner = owner; }
        /// <summary>
        /// DataSource, DataMember and Mappings are only stored here and never read, so the control
        /// shows only appointments passed to Add; the library's storage loads appointments from the
        /// bound data source through these mappings.
        /// </summary>
        public object DataSource { get; set; }
        public string DataMember { get; set; }
        public AppointmentMappingInfo Mappings { get; } = new AppointmentMappingInfo();
        public CustomFieldMappingCollection<AppointmentCustomFieldMapping> CustomFieldMappings { get; } = new CustomFieldMappingCollection<AppointmentCustomFieldMapping>();
        public AppointmentLabelStorage Labels { get { return owner.Labels; } }
        public AppointmentStatusStorage Statuses { get { return owner.Statuses; } }
        public int Count { get { return items.Count; } }
        public Appointment this[int index] { get { return items[index]; } }
        public int Add(Appointment apt) { apt.Changed = owner.OnChanged; items.Add(apt); owner.OnChanged(); return items.Count - 1; }
        public void Remove(Appointment apt) { items.Remove(apt); apt.Changed = null; owner.OnChanged(); }
        public void Clear() { foreach (var a in items) a.Changed = null; items.Clear(); owner.OnChanged(); }
        public IEnumerator<Appointment> GetEnumerator() { return items.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return items.GetEnumerator(); }
    }
    public class AppointmentDependencyStorage { public bool AutoReload { get; set; } = true; }

    /// <summary>Holds the appointments, labels and statuses that scheduler controls show.</summary>
    public class SchedulerDataStorage : Component, ISupportInitialize
    {
        public SchedulerDataStorage() { Appointments = new AppointmentStorage(this); }
        public SchedulerDataStorage(IContainer container) : this() { if (container != null) container.Add(this); }
        public AppointmentStorage Appointments { get; private set; }
        public AppointmentLabelStorage Labels { get; } = new AppointmentLabelStorage();
        public AppointmentStatusStorage Statuses { get; } = new AppointmentStatusStorage();
        public AppointmentDependencyStorage AppointmentDependencies { get; } = new AppointmentDependencyStorage();
        public event EventHandler AppointmentsChanged;
        public Appointment CreateAppointment(AppointmentType type) { return CreateAppointment(type, DateTime.Today, DateTime.Today.AddMinutes(30)); }
        public Appointment CreateAppointment(AppointmentType type, DateTime start, DateTime end)
        {
            return new Appointment(type, start, end, Appointments.CustomFieldMappings.Select(m => m.Name));
        }
        internal void OnChanged() { if (AppointmentsChanged != null) AppointmentsChanged(this, EventArgs.Empty); }
        public void BeginInit() { }
        public void EndInit() { }
    }

    // ---- the control ----
    public class AppointmentDisplayOptions
    {
        public bool AllowMultiLineSubject { get; set; }
        public bool ShowReminder { get; set; } = true;
        public bool ShowClippedText { get; set; }
        public bool AppointmentAutoHeight { get; set; }
        public bool StretchAppointments { get; set; }
        public AppointmentStatusDisplayType StatusDisplayType { get; set; }
        public AppointmentTimeDisplayType TimeDisplayType { get; set; }
        public AppointmentTimeVisibility StartTimeVisibility { get; set; }
        public AppointmentTimeVisibility EndTimeVisibility { get; set; }
    }
    public class ViewAppearance { public DevExpress.Utils.AppearanceObject Selection { get; } = new DevExpress.Utils.AppearanceObject(); }
    public class SchedulerViewBase
    {
        public bool Enabled { get; set; } = true;
        public string DisplayName { get; set; }
        public string MenuCaption { get; set; }
        public string ShortDisplayName { get; set; }
        public bool ShowAllDayArea { get; set; } = true;
        public bool ShowAllAppointmentsAtTimeCells { get; set; }
        public List<TimeRuler> TimeRulers { get; } = new List<TimeRuler>();
        public WorkTimeInterval WorkTime { get; set; }
        public SchedulerViewStatusDisplayType StatusDisplayType { get; set; }
        public bool TimelineScrollBarVisible { get; set; }
        public bool UseOptimizedScrolling { get; set; }
        public ViewAppearance Appearance { get; } = new ViewAppearance();
        public AppointmentDisplayOptions AppointmentDisplayOptions { get; } = new AppointmentDisplayOptions();
    }
    public class SchedulerViewRepository
    {
        public SchedulerViewBase AgendaView { get; } = new SchedulerViewBase();
        public SchedulerViewBase DayView { get; } = new SchedulerViewBase();
        public SchedulerViewBase WeekView { get; } = new SchedulerViewBase();
        public SchedulerViewBase FullWeekView { get; } = new SchedulerViewBase();
        public SchedulerViewBase WorkWeekView { get; } = new SchedulerViewBase();
        public SchedulerViewBase MonthView { get; } = new SchedulerViewBase();
        public SchedulerViewBase TimelineView { get; } = new SchedulerViewBase();
        public SchedulerViewBase GanttView { get; } = new SchedulerViewBase();
        public SchedulerViewBase YearView { get; } = new SchedulerViewBase();
    }
    public class CalendarButtonOptions { public bool Show { get; set; } }
    public class DateNavigationBarOptions
    {
        public CalendarButtonOptions CalendarButton { get; } = new CalendarButtonOptions();
        public bool ShowTodayButton { get; set; }
        public bool ShowViewSelectorButton { get; set; }
    }
    public class SchedulerOptionsBehavior { public bool ShowRemindersForm { get; set; } = true; }
    public class SchedulerOptionsCustomization
    {
        public AppointmentConflictsMode AllowAppointmentConflicts { get; set; }
        public UsedAppointmentType AllowAppointmentCopy { get; set; } = UsedAppointmentType.All;
        public UsedAppointmentType AllowAppointmentCreate { get; set; } = UsedAppointmentType.All;
        public UsedAppointmentType AllowAppointmentDelete { get; set; } = UsedAppointmentType.All;
        public UsedAppointmentType AllowAppointmentDrag { get; set; } = UsedAppointmentType.All;
        public UsedAppointmentType AllowAppointmentDragBetweenResources { get; set; } = UsedAppointmentType.All;
        public UsedAppointmentType AllowInplaceEditor { get; set; } = UsedAppointmentType.All;
        public bool AllowAppointmentMultiSelect { get; set; } = true;
    }
    public class SchedulerOptionsFlyout { public bool SubjectAutoHeight { get; set; } }
    public class SchedulerOptionsPrint { public DevExpress.XtraScheduler.Printing.PrintPreviewFormKind PrintPreviewFormKind { get; set; } }
    public class SchedulerAppearance { public DevExpress.Utils.AppearanceObject Selection { get; } = new DevExpress.Utils.AppearanceObject(); }

    public class CustomizeAppointmentFlyoutEventArgs : EventArgs
    {
        internal CustomizeAppointmentFlyoutEventArgs(Appointment apt) { Appointment = apt; Subject = apt.Subject; }
        public Appointment Appointment { get; private set; }
        public string Subject { get; set; }
        public bool ShowReminder { get; set; } = true;
        public bool ShowStartDate { get; set; } = true;
        public bool ShowEndDate { get; set; } = true;
        public bool ShowLocation { get; set; } = true;
        public bool ShowStatus { get; set; } = true;
    }
    public delegate void CustomizeAppointmentFlyoutEventHandler(object sender, CustomizeAppointmentFlyoutEventArgs e);

    /// <summary>The context menu of the scheduler.</summary>
    public class SchedulerPopupMenu : DevExpress.Utils.Menu.DXPopupMenu
    {
        public SchedulerPopupMenu() { }
        public SchedulerPopupMenu(string caption) { Caption = caption; }
    }
    public class PopupMenuShowingEventArgs : EventArgs
    {
        public PopupMenuShowingEventArgs(SchedulerPopupMenu menu) { Menu = menu; }
        public SchedulerPopupMenu Menu { get; set; }
        public bool Allow { get; set; } = true;
    }
    public delegate void PopupMenuShowingEventHandler(object sender, PopupMenuShowingEventArgs e);

    /// <summary>Shows the appointments of its storage in a list and reports the selected ones.</summary>
    public class SchedulerControl : UserControl, ISupportInitialize
    {
        readonly ListView list = new ListView { Dock = DockStyle.Fill, View = View.Details, FullRowSelect = true, HideSelection = false, MultiSelect = false, ShowItemToolTips = false };
        readonly ToolTip tip = new ToolTip();
        SchedulerDataStorage storage;
        bool refreshPending;
        public SchedulerControl()
        {
            list.Columns.Add("Start", 120); list.Columns.Add("End", 120); list.Columns.Add("Subject", 110);
            list.Columns.Add("Location", 120); list.Columns.Add("Description", 300);
            Controls.Add(list);
            list.Click += (s, e) => OnClick(e);
            list.DoubleClick += (s, e) => OnDoubleClick(e);
            list.MouseUp += (s, e) => { if (e.Button == MouseButtons.Right) ShowMenu(e.Location); };
            list.ItemMouseHover += (s, e) => ShowFlyout(e.Item);
            list.MouseLeave += (s, e) => tip.Hide(list);
        }
        public SchedulerDataStorage DataStorage
        {
            get { return storage; }
            set
            {
                if (storage != null) storage.AppointmentsChanged -= OnStorageChanged;
                storage = value;
                if (storage != null) storage.AppointmentsChanged += OnStorageChanged;
                RefreshData();
            }
        }
        public SchedulerViewType ActiveViewType { get; set; }
        public SchedulerAppearance Appearance { get; } = new SchedulerAppearance();
        public DateNavigationBarOptions DateNavigationBar { get; } = new DateNavigationBarOptions();
        public object HtmlImages { get; set; }
        public SchedulerOptionsBehavior OptionsBehavior { get; } = new SchedulerOptionsBehavior();
        public SchedulerOptionsCustomization OptionsCustomization { get; } = new SchedulerOptionsCustomization();
        public SchedulerOptionsFlyout OptionsFlyout { get; } = new SchedulerOptionsFlyout();
        public SchedulerOptionsPrint OptionsPrint { get; } = new SchedulerOptionsPrint();
        public string PaintStyleName { get; set; }
        public List<DevExpress.XtraScheduler.Printing.SchedulerPrintStyle> PrintStyles { get; } = new List<DevExpress.XtraScheduler.Printing.SchedulerPrintStyle>();
        public DateTime Start { get; set; } = DateTime.Today;
        public SchedulerViewRepository Views { get; } = new SchedulerViewRepository();
        public event PopupMenuShowingEventHandler PopupMenuShowing;
        public event CustomizeAppointmentFlyoutEventHandler CustomizeAppointmentFlyout;

        public AppointmentBaseCollection SelectedAppointments
        {
            get
            {
                var r = new AppointmentBaseCollection();
                foreach (ListViewItem i in list.SelectedItems) r.Add((Appointment)i.Tag);
                return r;
            }
        }
        /// <summary>Selects the appointment at the date (or the first after it) and scrolls to it.</summary>
        public void GoToDate(DateTime date)
        {
            // The library moves the active view so it shows the given date; this stub records the
            // date in Start and only scrolls the list to the first appointment ending at or after
            // it (or to the last row), without changing which row is selected.
            Start = date;
            RefreshNow();
            ListViewItem hit = null;
            foreach (ListViewItem i in list.Items)
            {
                var a = (Appointment)i.Tag;
                if (a.End >= date) { hit = i; break; }
            }
            if (hit == null && list.Items.Count > 0) hit = list.Items[list.Items.Count - 1];
            if (hit != null) hit.EnsureVisible();
        }
        void OnStorageChanged(object sender, EventArgs e) { RefreshData(); }
        public void RefreshData()
        {
            if (!IsHandleCreated) { RefreshNow(); return; }
            if (refreshPending) return;
            refreshPending = true;
            BeginInvoke((Action)RefreshNow);
        }
        void RefreshNow()
        {
            refreshPending = false;
            var selected = SelectedAppointments.ToList();
            list.BeginUpdate();
            list.Items.Clear();
            if (storage != null)
                foreach (var a in storage.Appointments.OrderBy(x => x.Start))
                {
                    var item = new ListViewItem(new[] { a.Start.ToString("g"), a.End.ToString("g"), a.Subject ?? "", a.Location ?? "", (a.Description ?? "").Replace("\n", "; ") }) { Tag = a };
                    var label = storage.Labels.Find(a.LabelKey);
                    if (label != null && !label.Color.IsEmpty && label.Color.A > 0) item.BackColor = label.Color;
                    if (selected.Contains(a)) item.Selected = true;
                    list.Items.Add(item);
                }
            list.EndUpdate();
        }
        void ShowMenu(Point at)
        {
            // The library hands PopupMenuShowing a menu already filled with its default commands;
            // here the menu starts empty, so only items a handler adds are shown.
            var e = new PopupMenuShowingEventArgs(new SchedulerPopupMenu());
            if (PopupMenuShowing != null) PopupMenuShowing(this, e);
            if (e.Menu != null && e.Allow) e.Menu.ShowPopup(list, at);
        }
        void ShowFlyout(ListViewItem item)
        {
            if (item == null) return;
            var a = (Appointment)item.Tag;
            var e = new CustomizeAppointmentFlyoutEventArgs(a);
            // Of the handler's choices this stub uses only Subject, ShowStartDate, ShowEndDate and
            // ShowLocation; ShowReminder and ShowStatus are ignored, unlike the library's flyout,
            // which honours them.
            if (CustomizeAppointmentFlyout != null) CustomizeAppointmentFlyout(this, e);
            var sb = new StringBuilder(e.Subject ?? "");
            if (e.ShowStartDate) sb.Append("\nStart: " + a.Start.ToString("g"));
            if (e.ShowEndDate) sb.Append("\nEnd: " + a.End.ToString("g"));
            if (e.ShowLocation && !string.IsNullOrEmpty(a.Location)) sb.Append("\n" + a.Location);
            if (!string.IsNullOrEmpty(a.Description)) sb.Append("\n\n" + a.Description);
            var p = list.PointToClient(Cursor.Position);
            tip.Show(sb.ToString(), list, p.X + 12, p.Y + 12, 8000);
        }
        /// <summary>Previews the appointments as a printed list.</summary>
        public void ShowPrintPreview()
        {
            // The library renders the calendar in the chosen print style; this stub previews a
            // plain text list sorted by start, takes only the first print style's AppointmentFont
            // and ignores OptionsPrint.
            var lines = storage == null ? new List<string>() : storage.Appointments.OrderBy(a => a.Start)
                .Select(a => a.Start.ToString("g") + " - " + a.End.ToString("g") + "  " + a.Subject + "  " + a.Location + "\n    " + (a.Description ?? "").Replace("\n", "\n    ")).ToList();
            var style = PrintStyles.FirstOrDefault();
            var font = style != null && style.AppointmentFont != null ? style.AppointmentFont : Font;
            int next = 0;
            using (var doc = new PrintDocument())
            using (var dlg = new PrintPreviewDialog { Document = doc, Width = 800, Height = 900 })
            {
                doc.BeginPrint += (s, e) => next = 0;
                doc.PrintPage += (s, e) =>
                {
                    float y = e.MarginBounds.Top;
                    while (next < lines.Count)
                    {
                        var h = e.Graphics.MeasureString(lines[next], font, e.MarginBounds.Width).Height;
                        if (y + h > e.MarginBounds.Bottom && y > e.MarginBounds.Top) break;
                        e.Graphics.DrawString(lines[next], font, Brushes.Black, new RectangleF(e.MarginBounds.Left, y, e.MarginBounds.Width, h));
                        y += h + 4; next++;
                    }
                    e.HasMorePages = next < lines.Count;
                };
                dlg.ShowDialog(FindForm());
            }
        }
        public void BeginInit() { }
        public void EndInit() { RefreshData(); }
    }
}

namespace DevExpress.XtraScheduler.Printing
{
    public enum PrintPreviewFormKind { Default, Standard, Ribbon }
    public abstract class SchedulerPrintStyle
    {
        public Font AppointmentFont { get; set; }
        public Font HeadingsFont { get; set; }
    }
    public class DailyPrintStyle : SchedulerPrintStyle { }
    public class WeeklyPrintStyle : SchedulerPrintStyle { }
    public class MonthlyPrintStyle : SchedulerPrintStyle { }
    public class TriFoldPrintStyle : SchedulerPrintStyle { }
    public class CalendarDetailsPrintStyle : SchedulerPrintStyle { }
    public class MemoPrintStyle : SchedulerPrintStyle { }
}
