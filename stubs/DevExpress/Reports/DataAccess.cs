// Stands in for DevExpress DataAccess Excel: the Excel/CSV data source component, its source options
// and field schema, as the program's designers set them.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Globalization;
using System.Text;

namespace DevExpress.DataAccess.Excel
{
    public class FieldInfo
    {
        public string Name { get; set; }
        public string OriginalName { get; set; }
        public Type Type { get; set; } = typeof(string);
    }

    public class FieldInfoList : List<FieldInfo>
    {
        public void AddRange(FieldInfo[] items) => base.AddRange(items);
    }

    public class ExcelSourceOptionsBase { }

    public class CsvSourceOptions : ExcelSourceOptionsBase
    {
        public CultureInfo Culture { get; set; } = CultureInfo.CurrentCulture;
        public bool DetectNewlineType { get; set; } = true;
        public bool DetectValueSeparator { get; set; } = true;
        public Encoding Encoding { get; set; } = Encoding.UTF8;
        public char ValueSeparator { get; set; } = ',';
    }

    public class ExcelDataSource : Component
    {
        public string Name { get; set; }
        public string FileName { get; set; }
        public string ResultSchemaSerializable { get; set; }
        public FieldInfoList Schema { get; } = new FieldInfoList();
        public ExcelSourceOptionsBase SourceOptions { get; set; }
    }
}
