// Stands in for DevExpress.Data: sort orders, unbound column types, the mask managers named by the designers and UnboundSource.
using System;
using System.ComponentModel;

namespace DevExpress.Data
{
    public enum ColumnSortOrder { None, Ascending, Descending }
    public enum UnboundColumnType { Bound, Integer, Decimal, DateTime, String, Boolean, Object }
    public enum SummaryItemType { Sum, Min, Max, Count, Average, Custom, None }
    public enum SummaryMode { AllRows, Selection, Mixed }
    public enum CustomSummaryProcess { Start, Calculate, Finalize }

    /// <summary>A component that a designer places as a data source without rows of its own.</summary>
    public class UnboundSource : Component, IListSource, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        readonly BindingList<object> rows = new BindingList<object>();
        public UnboundSource() { }
        public UnboundSource(IContainer container) { if (container != null) container.Add(this); }
        public int Count { get { return rows.Count; } }
        public void SetRowCount(int count) { while (rows.Count < count) rows.Add(new object()); while (rows.Count > count) rows.RemoveAt(rows.Count - 1); }
        public bool ContainsListCollection { get { return false; } }
        public System.Collections.IList GetList() { return rows; }
    }
}

namespace DevExpress.Data.Mask
{
    /// <summary>Names the kind of mask a text editor applies (designer setting MaskManagerType).</summary>
    public class MaskManager { }
    public class SimpleMaskManager : MaskManager { }
    public class NumericMaskManager : MaskManager { }
    public class RegularMaskManager : MaskManager { }
    public class DateTimeMaskManager : MaskManager { }
}

namespace DevExpress.Utils.Controls
{
    public enum SnapMode { None, OwnerControl, OwnerForm, All }
}
