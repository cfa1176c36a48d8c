namespace Almanacka
{

[System.Serializable]
[System.Diagnostics.DebuggerStepThrough()]
[System.ComponentModel.DesignerCategory("code")]
[System.ComponentModel.ToolboxItem(true)]
public class DataSetDatum : System.Data.DataSet
{
	private TableDatumDataTable tableTableDatum;

	public DataSetDatum()
	{
		this.InitClass();
		var schemaChangedHandler1 = new System.ComponentModel.CollectionChangeEventHandler(SchemaChanged);
		base.Tables.CollectionChanged += schemaChangedHandler1;
		base.Relations.CollectionChanged += schemaChangedHandler1;
	}

	protected DataSetDatum(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
	{
		if ((string)info.GetValue("XmlSchema", typeof(string)) != null)
		{
			var ds = new System.Data.DataSet();
			ds.ReadXmlSchema(new System.Xml.XmlTextReader(new System.IO.StringReader((string)info.GetValue("XmlSchema", typeof(string)))) { XmlResolver = null });
			if (ds.Tables["TableDatum"] != null)
			{
				base.Tables.Add(new TableDatumDataTable(ds.Tables["TableDatum"]));
			}
			this.DataSetName = ds.DataSetName;
			this.Prefix = ds.Prefix;
			this.Namespace = ds.Namespace;
			this.Locale = ds.Locale;
			this.CaseSensitive = ds.CaseSensitive;
			this.EnforceConstraints = ds.EnforceConstraints;
			this.Merge(ds, false, System.Data.MissingSchemaAction.Add);
			this.InitVars();
		}
		else
		{
			this.InitClass();
		}
		this.GetSerializationData(info, context);
		var schemaChangedHandler1 = new System.ComponentModel.CollectionChangeEventHandler(SchemaChanged);
		base.Tables.CollectionChanged += schemaChangedHandler1;
		base.Relations.CollectionChanged += schemaChangedHandler1;
	}

	[System.ComponentModel.Browsable(false)]
	[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)]
	public TableDatumDataTable TableDatum
	{
		get
		{
			return this.tableTableDatum;
		}
	}

	public override System.Data.DataSet Clone()
	{
		DataSetDatum cln = ((DataSetDatum)(base.Clone()));
		cln.InitVars();
		return cln;
	}

	protected override bool ShouldSerializeTables()
	{
		return false;
	}

	protected override bool ShouldSerializeRelations()
	{
		return false;
	}

	protected override void ReadXmlSerializable(System.Xml.XmlReader reader)
	{
		this.Reset();
		System.Data.DataSet ds = new System.Data.DataSet();
		ds.ReadXml(reader);
		if (ds.Tables["TableDatum"] != null)
		{
			base.Tables.Add(new TableDatumDataTable(ds.Tables["TableDatum"]));
		}
		this.DataSetName = ds.DataSetName;
		this.Prefix = ds.Prefix;
		this.Namespace = ds.Namespace;
		this.Locale = ds.Locale;
		this.CaseSensitive = ds.CaseSensitive;
		this.EnforceConstraints = ds.EnforceConstraints;
		this.Merge(ds, false, System.Data.MissingSchemaAction.Add);
		this.InitVars();
	}

	protected override System.Xml.Schema.XmlSchema GetSchemaSerializable()
	{
		System.IO.MemoryStream stream = new System.IO.MemoryStream();
		this.WriteXmlSchema(new System.Xml.XmlTextWriter(stream, null));
		stream.Position = 0;
		return System.Xml.Schema.XmlSchema.Read(new System.Xml.XmlTextReader(stream), null);
	}

	internal void InitVars()
	{
		this.tableTableDatum = ((TableDatumDataTable)(base.Tables["TableDatum"]));
		if (this.tableTableDatum != null)
		{
			this.tableTableDatum.InitVars();
		}
	}

	private void InitClass()
	{
		this.DataSetName = "DataSetDatum";
		this.Prefix = "";
		this.Namespace = "http://www.tempuri.org/DataSetDatum.xsd";
		this.Locale = new System.Globalization.CultureInfo("sv-SE");
		this.CaseSensitive = false;
		this.EnforceConstraints = true;
		this.tableTableDatum = new TableDatumDataTable();
		base.Tables.Add(this.tableTableDatum);
	}

	private bool ShouldSerializeTableDatum()
	{
		return false;
	}

	private void SchemaChanged(object sender, System.ComponentModel.CollectionChangeEventArgs e)
	{
		if ((e.Action == System.ComponentModel.CollectionChangeAction.Remove))
		{
			this.InitVars();
		}
	}

	[System.Diagnostics.DebuggerStepThrough()]
	public class TableDatumDataTable : System.Data.DataTable, System.Collections.IEnumerable
	{
		private TableDatumRowChangeEventHandler TableDatumRowChangingEvent;

		private TableDatumRowChangeEventHandler TableDatumRowChangedEvent;

		private TableDatumRowChangeEventHandler TableDatumRowDeletedEvent;

		private TableDatumRowChangeEventHandler TableDatumRowDeletingEvent;

		private System.Data.DataColumn columnAnteckningar;

		private System.Data.DataColumn columnBirth;

		private System.Data.DataColumn columnDatum;

		private System.Data.DataColumn columnDinner;

		private System.Data.DataColumn columnMeet;

		internal TableDatumDataTable() : base("TableDatum")
		{
			this.InitClass();
		}

		internal TableDatumDataTable(System.Data.DataTable table) : base(table.TableName)
		{
			if ((table.CaseSensitive != table.DataSet.CaseSensitive))
			{
				this.CaseSensitive = table.CaseSensitive;
			}
			if ((table.Locale.ToString() != table.DataSet.Locale.ToString()))
			{
				this.Locale = table.Locale;
			}
			if ((table.Namespace != table.DataSet.Namespace))
			{
				this.Namespace = table.Namespace;
			}
			this.Prefix = table.Prefix;
			this.MinimumCapacity = table.MinimumCapacity;
			this.DisplayExpression = table.DisplayExpression;
		}

		[System.ComponentModel.Browsable(false)]
		public int Count
		{
			get
			{
				return this.Rows.Count;
			}
		}

		internal System.Data.DataColumn AnteckningarColumn
		{
			get
			{
				return this.columnAnteckningar;
			}
		}

		internal System.Data.DataColumn BirthColumn
		{
			get
			{
				return this.columnBirth;
			}
		}

		internal System.Data.DataColumn DatumColumn
		{
			get
			{
				return this.columnDatum;
			}
		}

		internal System.Data.DataColumn DinnerColumn
		{
			get
			{
				return this.columnDinner;
			}
		}

		internal System.Data.DataColumn MeetColumn
		{
			get
			{
				return this.columnMeet;
			}
		}

		public TableDatumRow this[int index]
		{
			get
			{
				return ((TableDatumRow)(this.Rows[index]));
			}
		}

		public virtual event TableDatumRowChangeEventHandler TableDatumRowChanging
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			add
			{
				this.TableDatumRowChangingEvent = ((TableDatumRowChangeEventHandler)(System.Delegate.Combine(this.TableDatumRowChangingEvent, value)));
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			remove
			{
				this.TableDatumRowChangingEvent = ((TableDatumRowChangeEventHandler)(System.Delegate.Remove(this.TableDatumRowChangingEvent, value)));
			}
		}

		public virtual event TableDatumRowChangeEventHandler TableDatumRowDeleted
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			add
			{
				this.TableDatumRowDeletedEvent = ((TableDatumRowChangeEventHandler)(System.Delegate.Combine(this.TableDatumRowDeletedEvent, value)));
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			remove
			{
				this.TableDatumRowDeletedEvent = ((TableDatumRowChangeEventHandler)(System.Delegate.Remove(this.TableDatumRowDeletedEvent, value)));
			}
		}

		public virtual event TableDatumRowChangeEventHandler TableDatumRowDeleting
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			add
			{
				this.TableDatumRowDeletingEvent = ((TableDatumRowChangeEventHandler)(System.Delegate.Combine(this.TableDatumRowDeletingEvent, value)));
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			remove
			{
				this.TableDatumRowDeletingEvent = ((TableDatumRowChangeEventHandler)(System.Delegate.Remove(this.TableDatumRowDeletingEvent, value)));
			}
		}

		public virtual event TableDatumRowChangeEventHandler TableDatumRowChanged
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			add
			{
				this.TableDatumRowChangedEvent = ((TableDatumRowChangeEventHandler)(System.Delegate.Combine(this.TableDatumRowChangedEvent, value)));
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			remove
			{
				this.TableDatumRowChangedEvent = ((TableDatumRowChangeEventHandler)(System.Delegate.Remove(this.TableDatumRowChangedEvent, value)));
			}
		}

		public void AddTableDatumRow(TableDatumRow row)
		{
			this.Rows.Add(row);
		}

		public TableDatumRow AddTableDatumRow(string Anteckningar, bool Birth, string Datum, bool Dinner, bool Meet)
		{
			var rowTableDatumRow = ((TableDatumRow)(this.NewRow()));
			rowTableDatumRow.ItemArray = new object[] {
				Anteckningar,
				Birth,
				Datum,
				Dinner,
				Meet
			};
			this.Rows.Add(rowTableDatumRow);
			return rowTableDatumRow;
		}

		public TableDatumRow FindByDatum(string Datum)
		{
			return ((TableDatumRow)(this.Rows.Find(new object[] { Datum })));
		}

		public System.Collections.IEnumerator GetEnumerator()
		{
			return this.Rows.GetEnumerator();
		}

		public override System.Data.DataTable Clone()
		{
			TableDatumDataTable cln = ((TableDatumDataTable)(base.Clone()));
			cln.InitVars();
			return cln;
		}

		protected override System.Data.DataTable CreateInstance()
		{
			return new TableDatumDataTable();
		}

		internal void InitVars()
		{
			this.columnAnteckningar = base.Columns["Anteckningar"];
			this.columnBirth = base.Columns["Birth"];
			this.columnDatum = base.Columns["Datum"];
			this.columnDinner = base.Columns["Dinner"];
			this.columnMeet = base.Columns["Meet"];
		}

		private void InitClass()
		{
			this.columnAnteckningar = new System.Data.DataColumn("Anteckningar", typeof(string), null, System.Data.MappingType.Element);
			base.Columns.Add(this.columnAnteckningar);
			this.columnBirth = new System.Data.DataColumn("Birth", typeof(bool), null, System.Data.MappingType.Element);
			base.Columns.Add(this.columnBirth);
			this.columnDatum = new System.Data.DataColumn("Datum", typeof(string), null, System.Data.MappingType.Element);
			base.Columns.Add(this.columnDatum);
			this.columnDinner = new System.Data.DataColumn("Dinner", typeof(bool), null, System.Data.MappingType.Element);
			base.Columns.Add(this.columnDinner);
			this.columnMeet = new System.Data.DataColumn("Meet", typeof(bool), null, System.Data.MappingType.Element);
			base.Columns.Add(this.columnMeet);
			this.Constraints.Add(new System.Data.UniqueConstraint("Constraint1", new System.Data.DataColumn[] {
				this.columnDatum
			}, true));
			this.columnDatum.AllowDBNull = false;
			this.columnDatum.Unique = true;
		}

		public TableDatumRow NewTableDatumRow()
		{
			return ((TableDatumRow)(this.NewRow()));
		}

		protected override System.Data.DataRow NewRowFromBuilder(System.Data.DataRowBuilder builder)
		{
			return new TableDatumRow(builder);
		}

		protected override System.Type GetRowType()
		{
			return typeof(TableDatumRow);
		}

		protected override void OnRowChanged(System.Data.DataRowChangeEventArgs e)
		{
			base.OnRowChanged(e);
			if ((this.TableDatumRowChangedEvent != null))
			{
				this.TableDatumRowChangedEvent(this, new TableDatumRowChangeEvent(((TableDatumRow)(e.Row)), e.Action));
			}
		}

		protected override void OnRowChanging(System.Data.DataRowChangeEventArgs e)
		{
			base.OnRowChanging(e);
			if ((this.TableDatumRowChangingEvent != null))
			{
				this.TableDatumRowChangingEvent(this, new TableDatumRowChangeEvent(((TableDatumRow)(e.Row)), e.Action));
			}
		}

		protected override void OnRowDeleted(System.Data.DataRowChangeEventArgs e)
		{
			base.OnRowDeleted(e);
			if ((this.TableDatumRowDeletedEvent != null))
			{
				this.TableDatumRowDeletedEvent(this, new TableDatumRowChangeEvent(((TableDatumRow)(e.Row)), e.Action));
			}
		}

		protected override void OnRowDeleting(System.Data.DataRowChangeEventArgs e)
		{
			base.OnRowDeleting(e);
			if ((this.TableDatumRowDeletingEvent != null))
			{
				this.TableDatumRowDeletingEvent(this, new TableDatumRowChangeEvent(((TableDatumRow)(e.Row)), e.Action));
			}
		}

		public void RemoveTableDatumRow(TableDatumRow row)
		{
			this.Rows.Remove(row);
		}
	}

	[System.Diagnostics.DebuggerStepThroughAttribute()]
	public class TableDatumRow : System.Data.DataRow
	{
		private TableDatumDataTable tableTableDatum;

		internal TableDatumRow(System.Data.DataRowBuilder rb) : base(rb)
		{
			this.tableTableDatum = ((TableDatumDataTable)(this.Table));
		}

		public string Anteckningar
		{
			get
			{
				try
				{
					return (string)this[this.tableTableDatum.AnteckningarColumn];
				}
				catch (System.InvalidCastException e)
				{
					throw new System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
				}
			}
			set
			{
				this[this.tableTableDatum.AnteckningarColumn] = value;
			}
		}

		public bool Birth
		{
			get
			{
				try
				{
					return (bool)this[this.tableTableDatum.BirthColumn];
				}
				catch (System.InvalidCastException e)
				{
					throw new System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
				}
			}
			set
			{
				this[this.tableTableDatum.BirthColumn] = value;
			}
		}

		public string Datum
		{
			get
			{
				return (string)this[this.tableTableDatum.DatumColumn];
			}
			set
			{
				this[this.tableTableDatum.DatumColumn] = value;
			}
		}

		public bool Dinner
		{
			get
			{
				try
				{
					return (bool)this[this.tableTableDatum.DinnerColumn];
				}
				catch (System.InvalidCastException e)
				{
					throw new System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
				}
			}
			set
			{
				this[this.tableTableDatum.DinnerColumn] = value;
			}
		}

		public bool Meet
		{
			get
			{
				try
				{
					return (bool)this[this.tableTableDatum.MeetColumn];
				}
				catch (System.InvalidCastException e)
				{
					throw new System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
				}
			}
			set
			{
				this[this.tableTableDatum.MeetColumn] = value;
			}
		}

		public bool IsAnteckningarNull()
		{
			return this.IsNull(this.tableTableDatum.AnteckningarColumn);
		}

		public void SetAnteckningarNull()
		{
			this[this.tableTableDatum.AnteckningarColumn] = System.Convert.DBNull;
		}

		public bool IsBirthNull()
		{
			return this.IsNull(this.tableTableDatum.BirthColumn);
		}

		public void SetBirthNull()
		{
			this[this.tableTableDatum.BirthColumn] = System.Convert.DBNull;
		}

		public bool IsDinnerNull()
		{
			return this.IsNull(this.tableTableDatum.DinnerColumn);
		}

		public void SetDinnerNull()
		{
			this[this.tableTableDatum.DinnerColumn] = System.Convert.DBNull;
		}

		public bool IsMeetNull()
		{
			return this.IsNull(this.tableTableDatum.MeetColumn);
		}

		public void SetMeetNull()
		{
			this[this.tableTableDatum.MeetColumn] = System.Convert.DBNull;
		}
	}

	[System.Diagnostics.DebuggerStepThroughAttribute()]
	public class TableDatumRowChangeEvent : System.EventArgs
	{
		private TableDatumRow eventRow;

		private System.Data.DataRowAction eventAction;

		public TableDatumRowChangeEvent(TableDatumRow row, System.Data.DataRowAction action) : base()
		{
			this.eventRow = row;
			this.eventAction = action;
		}

		public TableDatumRow Row
		{
			get
			{
				return this.eventRow;
			}
		}

		public System.Data.DataRowAction Action
		{
			get
			{
				return this.eventAction;
			}
		}
	}

	public delegate void TableDatumRowChangeEventHandler(object sender, TableDatumRowChangeEvent e);
}

}
