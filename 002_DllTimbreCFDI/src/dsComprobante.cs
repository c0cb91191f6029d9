/*
 * Holds a comprobante's data as a DataSet of eight named tables. The header table covers the
 * document, issuer, receiver, stamp and QR image. The other seven hold concepts, property
 * accounts, customs entries, parts, part customs entries, taxes and donee data. Tabla builds each
 * table's columns from a compact spec string, and Fila lets each typed row property read and write
 * the column that shares its name. Rows come from a table's NewXRow helper detached and join the
 * table only through the matching AddXRow call. Concepts link to their predial, customs and part
 * rows, and parts to their customs rows, only by equal Guid values; the constructor declares no
 * DataRelation or key.
 */
using System;
using System.Data;
using System.Runtime.CompilerServices;

namespace DllTimbreCFDI
{
    /// <summary>
    /// Datos del comprobante timbrado para el PDF (GenerarDsComprobante): encabezado, conceptos,
    /// predial, aduanas, partes e impuestos. Las columnas de texto empiezan en "".
    /// </summary>
    public class dsComprobante : DataSet
    {
        /// <summary>
        /// Each table is created once and assigned to its getter-only property before being added,
        /// so the property and Tables[name] refer to the same instance.
        /// </summary>
        public dsComprobante()
        {
            // DataSetName becomes the root element name if the set is written with WriteXml.
            DataSetName = "dsComprobante";
            // Adding a table whose TableName is already used would throw, so every table class
            // passes a distinct name.
            Tables.Add(tblCFDI = new tblCFDIDataTable());
            Tables.Add(tblConceptos = new tblConceptosDataTable());
            Tables.Add(tblCuentaPredial = new tblCuentaPredialDataTable());
            Tables.Add(tblAduanas = new tblAduanasDataTable());
            Tables.Add(tblPartes = new tblPartesDataTable());
            Tables.Add(tblPartesAduanas = new tblPartesAduanasDataTable());
            Tables.Add(tblImpuestos = new tblImpuestosDataTable());
            Tables.Add(tblComplementoDonatarias = new tblComplementoDonatariasDataTable());
        }

        /// <summary>
        /// Getter-only auto properties can be assigned only in the constructor, so callers can fill
        /// rows but cannot swap a table out.
        /// </summary>
        public tblCFDIDataTable tblCFDI { get; }
        public tblConceptosDataTable tblConceptos { get; }
        public tblCuentaPredialDataTable tblCuentaPredial { get; }
        public tblAduanasDataTable tblAduanas { get; }
        public tblPartesDataTable tblPartes { get; }
        public tblPartesAduanasDataTable tblPartesAduanas { get; }
        public tblImpuestosDataTable tblImpuestos { get; }
        public tblComplementoDonatariasDataTable tblComplementoDonatarias { get; }

        /// <summary>
        /// Tabla tipada; columnas "Nombre" (texto) o "Nombre:Tipo" (Guid, DateTime, Decimal, Boolean, Byte[]).
        /// </summary>
        public abstract class Tabla<TFila> : TypedTableBase<TFila> where TFila : DataRow
        {
            /// <summary>
            /// Leaves TableName empty and adds no columns; the tables here all use the spec
            /// constructor instead.
            /// </summary>
            protected Tabla() { }

            /// <summary>
            /// Builds the columns in spec order. Example: "IdConcepto:Guid Numero" gives a Guid
            /// column IdConcepto and a string column Numero that starts as "".
            /// </summary>
            protected Tabla(string nombre, string columnas)
            {
                TableName = nombre;
                // Spaces and line breaks both separate entries and empty entries are dropped, so
                // the indented multi-line verbatim specs below parse cleanly; an empty spec adds
                // no columns.
                foreach (string definicion in columnas.Split(new[] { ' ', '\n', '\r' }, StringSplitOptions.RemoveEmptyEntries))
                {
                    // A definition without ':' has a single part and becomes a string column.
                    string[] partes = definicion.Split(':');
                    // The type name gets a "System." prefix, so "Decimal" becomes System.Decimal
                    // and "Byte[]" becomes System.Byte[]. With throwOnError set to true, an
                    // unknown name throws here, so a bad spec fails when the table is built.
                    Type tipo = partes.Length == 1 ? typeof(string) : Type.GetType("System." + partes[1], true);
                    var columna = new DataColumn(partes[0], tipo);
                    // Only string columns get a default. A new row reads "" for text, but reads
                    // DBNull, and so default(T) through Fila.Lee, for Guid, DateTime, Decimal,
                    // Boolean and Byte[] until set.
                    if (tipo == typeof(string)) columna.DefaultValue = "";
                    // A repeated column name makes Columns.Add throw DuplicateNameException.
                    Columns.Add(columna);
                }
            }

            /// <summary>
            /// The cast holds because the table itself creates its rows; an out-of-range index
            /// throws from Rows.
            /// </summary>
            public TFila this[int index]
            {
                get { return (TFila)Rows[index]; }
            }

            /// <summary>
            /// Reports TFila as the row type, matching the rows the table creates.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(TFila);
            }
        }

        /// <summary>
        /// Fila tipada: cada propiedad lee y escribe la columna de su mismo nombre (DBNull se lee como el valor por omisión).
        /// </summary>
        public abstract class Fila : DataRow
        {
            protected Fila(DataRowBuilder builder) : base(builder) { }

            /// <summary>
            /// CallerMemberName supplies the calling property's name as the column name, so Folio
            /// reads column "Folio". Renaming a property without renaming its column in the spec
            /// makes every access throw, because no such column exists.
            /// </summary>
            protected T Lee<T>([CallerMemberName] string columna = null)
            {
                object valor = this[columna];
                // DBNull maps to default(T): Guid.Empty, DateTime.MinValue, 0m, false or null. Any
                // other value is unboxed, so T must be the column's exact type; Lee<int> on a
                // Decimal column throws InvalidCastException.
                return valor is DBNull ? default(T) : (T)valor;
            }

            protected void Pon(object valor, [CallerMemberName] string columna = null)
            {
                // A null is stored as DBNull, so setting a string property to null and reading it
                // back gives null, not the "" the column started with.
                this[columna] = valor ?? DBNull.Value;
            }
        }

        /// <summary>
        /// Header table; its columns match tblCFDIRow's properties one to one.
        /// </summary>
        public class tblCFDIDataTable : Tabla<tblCFDIRow>
        {
            /// <summary>
            /// All columns are text except these: Fecha and FechaTimbrado (DateTime), SubTotal,
            /// Total and Descuento (Decimal), and Cbb (Byte[]). TipoCambio is text.
            /// </summary>
            public tblCFDIDataTable() : base("tblCFDI", @"Version Serie Folio Fecha:DateTime FormaDePago NoCertificado CondicionesDePago
                SubTotal:Decimal Total:Decimal Descuento:Decimal Moneda TipoCambio TipoDeComprobante MetodoDePago ImporteLetra Estatus
                Regimen LugarExpedicion NumCuenta CfdiReferente Emisor_RFC Emisor_Nombre Emisor_Calle Emisor_NumExterior Emisor_NumInterior
                Emisor_CP Emisor_Pais Emisor_Colonia Emisor_Estado Emisor_Domicilio Emisor_Localidad Emisor_PaginaWeb Emisor_Telefono
                Emisor_Correo Emisor_ExpEn_CP Emisor_ExpEn_Pais Emisor_ExpEn_Estado Emisor_ExpEn_Municipio Emisor_ExpEn_Colonia
                Emisor_ExpEn_NumExterior Emisor_ExpEn_NumInterior Emisor_ExpEn_Calle Emisor_ExpEn_Localidad Emisor_ExpEn_Locacion
                Emisor_ExpedidoEn_Domicilio Emisor_ExpedidoEn_Localidad UUID SATNoCertificado FechaTimbrado:DateTime Receptor_RFC
                Receptor_Nombre Receptor_Domicilio Receptor_Localidad Receptor_Calle Receptor_NumExterior Receptor_NumInterior
                Receptor_Colonia Receptor_CodigoPostal Receptor_Referencia Receptor_Municipio Receptor_Estado Receptor_Pais
                Receptor_Email Receptor_NumCliente Receptor_Telefono CadenaOriginal SelloDigitalSat SelloDigitalEmisor NumeroOrden
                NumeroProveedor Observaciones NombreComprador NumeroCliente NombreAgenteVentas Cbb:Byte[]") { }

            /// <summary>
            /// NewRow goes through NewRowFromBuilder, so the cast holds; the row has the schema and
            /// defaults but stays detached until AddtblCFDIRow.
            /// </summary>
            public tblCFDIRow NewtblCFDIRow() { return (tblCFDIRow)NewRow(); }
            /// <summary>
            /// Rows.Add throws if the row already belongs to this or another table.
            /// </summary>
            public void AddtblCFDIRow(tblCFDIRow row) { Rows.Add(row); }
            /// <summary>
            /// This override makes NewRow return tblCFDIRow rather than a plain DataRow; each
            /// detail table below repeats it for its own row class.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) { return new tblCFDIRow(builder); }
        }

        /// <summary>
        /// Every property goes through Lee and Pon, so its C# type must equal the column type in
        /// the spec.
        /// </summary>
        public class tblCFDIRow : Fila
        {
            internal tblCFDIRow(DataRowBuilder builder) : base(builder) { }

            public string Version { get { return Lee<string>(); } set { Pon(value); } }
            public string Serie { get { return Lee<string>(); } set { Pon(value); } }
            public string Folio { get { return Lee<string>(); } set { Pon(value); } }
            /// <summary>
            /// Reads DateTime.MinValue while the column is DBNull.
            /// </summary>
            public DateTime Fecha { get { return Lee<DateTime>(); } set { Pon(value); } }
            public string FormaDePago { get { return Lee<string>(); } set { Pon(value); } }
            public string NoCertificado { get { return Lee<string>(); } set { Pon(value); } }
            public string CondicionesDePago { get { return Lee<string>(); } set { Pon(value); } }
            /// <summary>
            /// Decimal columns read 0 while unset, so an unset amount looks the same as a zero one
            /// through these properties.
            /// </summary>
            public decimal SubTotal { get { return Lee<decimal>(); } set { Pon(value); } }
            public decimal Total { get { return Lee<decimal>(); } set { Pon(value); } }
            public decimal Descuento { get { return Lee<decimal>(); } set { Pon(value); } }
            public string Moneda { get { return Lee<string>(); } set { Pon(value); } }
            public string TipoCambio { get { return Lee<string>(); } set { Pon(value); } }
            public string TipoDeComprobante { get { return Lee<string>(); } set { Pon(value); } }
            public string MetodoDePago { get { return Lee<string>(); } set { Pon(value); } }
            public string ImporteLetra { get { return Lee<string>(); } set { Pon(value); } }
            public string Estatus { get { return Lee<string>(); } set { Pon(value); } }
            public string Regimen { get { return Lee<string>(); } set { Pon(value); } }
            public string LugarExpedicion { get { return Lee<string>(); } set { Pon(value); } }
            public string NumCuenta { get { return Lee<string>(); } set { Pon(value); } }
            public string CfdiReferente { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_RFC { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_Nombre { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_Calle { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_NumExterior { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_NumInterior { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_CP { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_Pais { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_Colonia { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_Estado { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_Domicilio { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_Localidad { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_PaginaWeb { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_Telefono { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_Correo { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_ExpEn_CP { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_ExpEn_Pais { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_ExpEn_Estado { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_ExpEn_Municipio { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_ExpEn_Colonia { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_ExpEn_NumExterior { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_ExpEn_NumInterior { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_ExpEn_Calle { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_ExpEn_Localidad { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_ExpEn_Locacion { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_ExpedidoEn_Domicilio { get { return Lee<string>(); } set { Pon(value); } }
            public string Emisor_ExpedidoEn_Localidad { get { return Lee<string>(); } set { Pon(value); } }
            /// <summary>
            /// Text column: reads "" on a new row, or null once set to null.
            /// </summary>
            public string UUID { get { return Lee<string>(); } set { Pon(value); } }
            public string SATNoCertificado { get { return Lee<string>(); } set { Pon(value); } }
            public DateTime FechaTimbrado { get { return Lee<DateTime>(); } set { Pon(value); } }
            public string Receptor_RFC { get { return Lee<string>(); } set { Pon(value); } }
            public string Receptor_Nombre { get { return Lee<string>(); } set { Pon(value); } }
            public string Receptor_Domicilio { get { return Lee<string>(); } set { Pon(value); } }
            public string Receptor_Localidad { get { return Lee<string>(); } set { Pon(value); } }
            public string Receptor_Calle { get { return Lee<string>(); } set { Pon(value); } }
            public string Receptor_NumExterior { get { return Lee<string>(); } set { Pon(value); } }
            public string Receptor_NumInterior { get { return Lee<string>(); } set { Pon(value); } }
            public string Receptor_Colonia { get { return Lee<string>(); } set { Pon(value); } }
            public string Receptor_CodigoPostal { get { return Lee<string>(); } set { Pon(value); } }
            public string Receptor_Referencia { get { return Lee<string>(); } set { Pon(value); } }
            public string Receptor_Municipio { get { return Lee<string>(); } set { Pon(value); } }
            public string Receptor_Estado { get { return Lee<string>(); } set { Pon(value); } }
            public string Receptor_Pais { get { return Lee<string>(); } set { Pon(value); } }
            public string Receptor_Email { get { return Lee<string>(); } set { Pon(value); } }
            public string Receptor_NumCliente { get { return Lee<string>(); } set { Pon(value); } }
            public string Receptor_Telefono { get { return Lee<string>(); } set { Pon(value); } }
            public string CadenaOriginal { get { return Lee<string>(); } set { Pon(value); } }
            public string SelloDigitalSat { get { return Lee<string>(); } set { Pon(value); } }
            public string SelloDigitalEmisor { get { return Lee<string>(); } set { Pon(value); } }
            public string NumeroOrden { get { return Lee<string>(); } set { Pon(value); } }
            public string NumeroProveedor { get { return Lee<string>(); } set { Pon(value); } }
            public string Observaciones { get { return Lee<string>(); } set { Pon(value); } }
            public string NombreComprador { get { return Lee<string>(); } set { Pon(value); } }
            public string NumeroCliente { get { return Lee<string>(); } set { Pon(value); } }
            public string NombreAgenteVentas { get { return Lee<string>(); } set { Pon(value); } }
            /// <summary>
            /// Reads null while unset, since Byte[] columns have no default.
            /// </summary>
            public byte[] Cbb { get { return Lee<byte[]>(); } set { Pon(value); } }
        }

        /// <summary>
        /// One row per concept; other detail tables repeat its IdConcepto value to belong to it.
        /// </summary>
        public class tblConceptosDataTable : Tabla<tblConceptosRow>
        {
            /// <summary>
            /// Cantidad, ValorUnitario and Importe are text here, unlike the Decimal columns of
            /// tblPartes, so they hold whatever formatted string is written.
            /// </summary>
            public tblConceptosDataTable() : base("tblConceptos", @"IdConcepto:Guid Unidad NoIdentificacion Cantidad Descripcion
                ValorUnitario Importe TienePredial:Boolean TieneParte:Boolean TieneAduana:Boolean") { }

            public tblConceptosRow NewtblConceptosRow() { return (tblConceptosRow)NewRow(); }
            public void AddtblConceptosRow(tblConceptosRow row) { Rows.Add(row); }
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) { return new tblConceptosRow(builder); }
        }

        public class tblConceptosRow : Fila
        {
            internal tblConceptosRow(DataRowBuilder builder) : base(builder) { }

            /// <summary>
            /// Guid.Empty while unset; detail rows with an equal IdConcepto belong to this concept.
            /// </summary>
            public Guid IdConcepto { get { return Lee<Guid>(); } set { Pon(value); } }
            public string Unidad { get { return Lee<string>(); } set { Pon(value); } }
            public string NoIdentificacion { get { return Lee<string>(); } set { Pon(value); } }
            public string Cantidad { get { return Lee<string>(); } set { Pon(value); } }
            public string Descripcion { get { return Lee<string>(); } set { Pon(value); } }
            public string ValorUnitario { get { return Lee<string>(); } set { Pon(value); } }
            public string Importe { get { return Lee<string>(); } set { Pon(value); } }
            /// <summary>
            /// The three flags read false while unset; the dataset does not check them against the
            /// rows in the predial, part and customs tables.
            /// </summary>
            public bool TienePredial { get { return Lee<bool>(); } set { Pon(value); } }
            public bool TieneParte { get { return Lee<bool>(); } set { Pon(value); } }
            public bool TieneAduana { get { return Lee<bool>(); } set { Pon(value); } }
        }

        public class tblCuentaPredialDataTable : Tabla<tblCuentaPredialRow>
        {
            /// <summary>
            /// Property-account numbers, linked to a concept only through IdConcepto.
            /// </summary>
            public tblCuentaPredialDataTable() : base("tblCuentaPredial", "IdConcepto:Guid Numero") { }

            public tblCuentaPredialRow NewtblCuentaPredialRow() { return (tblCuentaPredialRow)NewRow(); }
            public void AddtblCuentaPredialRow(tblCuentaPredialRow row) { Rows.Add(row); }
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) { return new tblCuentaPredialRow(builder); }
        }

        public class tblCuentaPredialRow : Fila
        {
            internal tblCuentaPredialRow(DataRowBuilder builder) : base(builder) { }

            /// <summary>
            /// Several rows may share one IdConcepto; no uniqueness is enforced.
            /// </summary>
            public Guid IdConcepto { get { return Lee<Guid>(); } set { Pon(value); } }
            public string Numero { get { return Lee<string>(); } set { Pon(value); } }
        }

        public class tblAduanasDataTable : Tabla<tblAduanasRow>
        {
            /// <summary>
            /// Customs entries per concept: Numero and Aduana are text, Fecha is DateTime.
            /// </summary>
            public tblAduanasDataTable() : base("tblAduanas", "IdConcepto:Guid Numero Fecha:DateTime Aduana") { }

            public tblAduanasRow NewtblAduanasRow() { return (tblAduanasRow)NewRow(); }
            public void AddtblAduanasRow(tblAduanasRow row) { Rows.Add(row); }
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) { return new tblAduanasRow(builder); }
        }

        public class tblAduanasRow : Fila
        {
            internal tblAduanasRow(DataRowBuilder builder) : base(builder) { }

            public Guid IdConcepto { get { return Lee<Guid>(); } set { Pon(value); } }
            public string Numero { get { return Lee<string>(); } set { Pon(value); } }
            /// <summary>
            /// DateTime.MinValue while unset.
            /// </summary>
            public DateTime Fecha { get { return Lee<DateTime>(); } set { Pon(value); } }
            public string Aduana { get { return Lee<string>(); } set { Pon(value); } }
        }

        public class tblPartesDataTable : Tabla<tblPartesRow>
        {
            /// <summary>
            /// Each part carries its own IdParte plus its concept's IdConcepto; Cantidad,
            /// ValorUnitario and Importe are Decimal here.
            /// </summary>
            public tblPartesDataTable() : base("tblPartes", @"IdParte:Guid IdConcepto:Guid Cantidad:Decimal Unidad NoIdentificacion
                Descripcion ValorUnitario:Decimal Importe:Decimal TienePartesAduanas:Boolean") { }

            public tblPartesRow NewtblPartesRow() { return (tblPartesRow)NewRow(); }
            public void AddtblPartesRow(tblPartesRow row) { Rows.Add(row); }
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) { return new tblPartesRow(builder); }
        }

        public class tblPartesRow : Fila
        {
            internal tblPartesRow(DataRowBuilder builder) : base(builder) { }

            /// <summary>
            /// Guid.Empty while unset; tblPartesAduanas rows match parts by this value.
            /// </summary>
            public Guid IdParte { get { return Lee<Guid>(); } set { Pon(value); } }
            public Guid IdConcepto { get { return Lee<Guid>(); } set { Pon(value); } }
            /// <summary>
            /// Reads 0 while unset; Importe is stored as given, not computed from Cantidad and
            /// ValorUnitario.
            /// </summary>
            public decimal Cantidad { get { return Lee<decimal>(); } set { Pon(value); } }
            public string Unidad { get { return Lee<string>(); } set { Pon(value); } }
            public string NoIdentificacion { get { return Lee<string>(); } set { Pon(value); } }
            public string Descripcion { get { return Lee<string>(); } set { Pon(value); } }
            public decimal ValorUnitario { get { return Lee<decimal>(); } set { Pon(value); } }
            public decimal Importe { get { return Lee<decimal>(); } set { Pon(value); } }
            public bool TienePartesAduanas { get { return Lee<bool>(); } set { Pon(value); } }
        }

        public class tblPartesAduanasDataTable : Tabla<tblPartesAduanasRow>
        {
            /// <summary>
            /// Same columns as tblAduanas, keyed by IdParte instead of IdConcepto.
            /// </summary>
            public tblPartesAduanasDataTable() : base("tblPartesAduanas", "IdParte:Guid Numero Fecha:DateTime Aduana") { }

            public tblPartesAduanasRow NewtblPartesAduanasRow() { return (tblPartesAduanasRow)NewRow(); }
            public void AddtblPartesAduanasRow(tblPartesAduanasRow row) { Rows.Add(row); }
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) { return new tblPartesAduanasRow(builder); }
        }

        public class tblPartesAduanasRow : Fila
        {
            internal tblPartesAduanasRow(DataRowBuilder builder) : base(builder) { }

            public Guid IdParte { get { return Lee<Guid>(); } set { Pon(value); } }
            public string Numero { get { return Lee<string>(); } set { Pon(value); } }
            public DateTime Fecha { get { return Lee<DateTime>(); } set { Pon(value); } }
            public string Aduana { get { return Lee<string>(); } set { Pon(value); } }
        }

        public class tblImpuestosDataTable : Tabla<tblImpuestosRow>
        {
            /// <summary>
            /// One row per tax line, with Efecto as text and Importe as Decimal.
            /// </summary>
            public tblImpuestosDataTable() : base("tblImpuestos", "Efecto Importe:Decimal") { }

            public tblImpuestosRow NewtblImpuestosRow() { return (tblImpuestosRow)NewRow(); }
            public void AddtblImpuestosRow(tblImpuestosRow row) { Rows.Add(row); }
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) { return new tblImpuestosRow(builder); }
        }

        public class tblImpuestosRow : Fila
        {
            internal tblImpuestosRow(DataRowBuilder builder) : base(builder) { }

            public string Efecto { get { return Lee<string>(); } set { Pon(value); } }
            public decimal Importe { get { return Lee<decimal>(); } set { Pon(value); } }
        }

        /// <summary>
        /// Datos del complemento de donatarias para el reporte (la librería no los llena).
        /// </summary>
        public class tblComplementoDonatariasDataTable : Tabla<DataRow>
        {
            /// <summary>
            /// The empty spec adds no columns. With TFila as DataRow and no NewRowFromBuilder
            /// override, NewRow returns plain DataRow objects.
            /// </summary>
            public tblComplementoDonatariasDataTable() : base("tblComplementoDonatarias", "") { }
        }
    }
}
