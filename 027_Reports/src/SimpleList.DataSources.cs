namespace Reports
{
    using Stimulsoft.Base.Drawing;
    
    using Stimulsoft.Report;
	
	using Stimulsoft.Report.Dialogs;
    
	using System;
    
    
    
	using System.Drawing.Printing;
    
	
	using System.Windows.Forms;
    
    
    


    public partial class SimpleList : Stimulsoft.Report.StiReport
    {    
        
        public void Getsp_Registro_Sel_SqlCommand(object sender, System.EventArgs e)
        {
            this.sp_Registro_Sel.SqlCommand = "execute sp_Registro_Sel  " + this.ToString(this.RutEmpresa);
        }
        
        public void Getsp_venDetalle_SqlCommand(object sender, System.EventArgs e)
        {
            this.sp_venDetalle.SqlCommand = "execute sp_venDetalle " + this.ToString(this.Coddoc) + "," + this.ToString(this.Grudoc) + "," + this.ToString(this.Numdoc);
        }
        
        public void Getsp_venImpresion_Doctos_1_6_SqlCommand(object sender, System.EventArgs e)
        {
            this.sp_venImpresion_Doctos_1_6.SqlCommand = "execute sp_venImpresion_Doctos_1_6 " + this.ToString(this.Coddoc) + "," + this.ToString(this.Grudoc) + "," + this.ToString(this.Numdoc);
        }
        
        public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            
            
            public sp_Registro_SelDataSource() : 
                    base("Conexión", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30)
            {
            }
            
            #region StiDataSource Info
            /// <summary>
            /// Gets value of the column idcomuna from the datasource sp_Registro_Sel in the report template.
            /// </summary>
            public virtual int idcomuna
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this[@"idcomuna"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column empresa from the datasource sp_Registro_Sel in the report template.
            /// </summary>
            public virtual string empresa
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"empresa"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column rutemp from the datasource sp_Registro_Sel in the report template.
            /// </summary>
            public virtual string rutemp
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"rutemp"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column digemp from the datasource sp_Registro_Sel in the report template.
            /// </summary>
            public virtual string digemp
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"digemp"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column diremp from the datasource sp_Registro_Sel in the report template.
            /// </summary>
            public virtual string diremp
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"diremp"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column regemp from the datasource sp_Registro_Sel in the report template.
            /// </summary>
            public virtual int regemp
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this[@"regemp"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column ciudad from the datasource sp_Registro_Sel in the report template.
            /// </summary>
            public virtual string ciudad
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"ciudad"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column fonemp1 from the datasource sp_Registro_Sel in the report template.
            /// </summary>
            public virtual string fonemp1
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"fonemp1"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column faxemp1 from the datasource sp_Registro_Sel in the report template.
            /// </summary>
            public virtual string faxemp1
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"faxemp1"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column emaemp from the datasource sp_Registro_Sel in the report template.
            /// </summary>
            public virtual string emaemp
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"emaemp"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column giremp from the datasource sp_Registro_Sel in the report template.
            /// </summary>
            public virtual string giremp
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"giremp"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column Comuna from the datasource sp_Registro_Sel in the report template.
            /// </summary>
            public virtual string Comuna
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"Comuna"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column imagen1 from the datasource sp_Registro_Sel in the report template.
            /// </summary>
            public virtual byte[] imagen1
            {
                get
                {
                    return ((byte[])(StiReport.ChangeType(this[@"imagen1"], typeof(byte[]), true)));
                }
            }
            #endregion StiDataSource Info
        }
        
        public class sp_venDetalleDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            
            
            public sp_venDetalleDataSource() : 
                    base("Conexión", "sp_venDetalle", "sp_venDetalle", "", true, false, 30)
            {
            }
            
            #region StiDataSource Info
            /// <summary>
            /// Gets value of the column numlin from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual int numlin
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this[@"numlin"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column codbus from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual string codbus
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"codbus"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column nomart from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual string nomart
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"nomart"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column abruni from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual string abruni
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"abruni"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column cantidad from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual decimal cantidad
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this[@"cantidad"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column canalt from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual decimal canalt
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this[@"canalt"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column preuni from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual decimal preuni
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this[@"preuni"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column preuniadi from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual decimal preuniadi
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this[@"preuniadi"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column pretot from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual decimal pretot
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this[@"pretot"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column pretotadi from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual decimal pretotadi
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this[@"pretotadi"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column fecent from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual System.DateTime fecent
            {
                get
                {
                    return ((System.DateTime)(StiReport.ChangeType(this[@"fecent"], typeof(System.DateTime), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column glolin from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual string glolin
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"glolin"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column nomprod from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual string nomprod
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"nomprod"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column checkglolin from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual string checkglolin
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"checkglolin"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column preunipar from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual string preunipar
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"preunipar"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column pretotpar from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual string pretotpar
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"pretotpar"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column porcdescuento from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual decimal porcdescuento
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this[@"porcdescuento"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column descuento from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual decimal descuento
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this[@"descuento"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column nomart2 from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual string nomart2
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"nomart2"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column porcadicional from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual decimal porcadicional
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this[@"porcadicional"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column adicional from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual decimal adicional
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this[@"adicional"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column codcen from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual int codcen
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this[@"codcen"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column codana from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual int codana
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this[@"codana"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column tip_impadi from the datasource sp_venDetalle in the report template.
            /// </summary>
            public virtual int tip_impadi
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this[@"tip_impadi"], typeof(int), true)));
                }
            }
            #endregion StiDataSource Info
        }
        
        public class sp_venImpresion_Doctos_1_6DataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            
            
            public sp_venImpresion_Doctos_1_6DataSource() : 
                    base("Conexión", "sp_venImpresion_Doctos_1_6", "sp_venImpresion_Doctos_1_6", "", true, false, 30)
            {
            }
            
            #region StiDataSource Info
            /// <summary>
            /// Gets value of the column coddoc from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual int coddoc
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this[@"coddoc"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column numinv from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual long numinv
            {
                get
                {
                    return ((long)(StiReport.ChangeType(this[@"numinv"], typeof(long), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column fecdoc from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual System.DateTime fecdoc
            {
                get
                {
                    return ((System.DateTime)(StiReport.ChangeType(this[@"fecdoc"], typeof(System.DateTime), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column fecven from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual System.DateTime fecven
            {
                get
                {
                    return ((System.DateTime)(StiReport.ChangeType(this[@"fecven"], typeof(System.DateTime), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column rutcte from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual int rutcte
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this[@"rutcte"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column digcte from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string digcte
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"digcte"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column nomcte from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string nomcte
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"nomcte"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column codcen from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual int codcen
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this[@"codcen"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column codmon from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual int codmon
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this[@"codmon"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column nommon from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string nommon
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"nommon"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column monpar from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual decimal monpar
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this[@"monpar"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column glosa from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string glosa
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"glosa"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column coment from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string coment
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"coment"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column subtotal from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual long subtotal
            {
                get
                {
                    return ((long)(StiReport.ChangeType(this[@"subtotal"], typeof(long), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column descuentos from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual int descuentos
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this[@"descuentos"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column neto from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual long neto
            {
                get
                {
                    return ((long)(StiReport.ChangeType(this[@"neto"], typeof(long), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column iva from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual long iva
            {
                get
                {
                    return ((long)(StiReport.ChangeType(this[@"iva"], typeof(long), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column poriva from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual decimal poriva
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this[@"poriva"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column total from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual long total
            {
                get
                {
                    return ((long)(StiReport.ChangeType(this[@"total"], typeof(long), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column codbus from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string codbus
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"codbus"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column nomart from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string nomart
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"nomart"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column abruni from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string abruni
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"abruni"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column cantidad from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual decimal cantidad
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this[@"cantidad"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column preuni from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual decimal preuni
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this[@"preuni"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column pretot from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual decimal pretot
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this[@"pretot"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column fecent from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual System.DateTime fecent
            {
                get
                {
                    return ((System.DateTime)(StiReport.ChangeType(this[@"fecent"], typeof(System.DateTime), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column glolin from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string glolin
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"glolin"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column dircte from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string dircte
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"dircte"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column Comuna from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string Comuna
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"Comuna"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column faxcte1 from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string faxcte1
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"faxcte1"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column foncte1 from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string foncte1
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"foncte1"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column nomdoc1 from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string nomdoc1
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"nomdoc1"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column docref1 from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual long docref1
            {
                get
                {
                    return ((long)(StiReport.ChangeType(this[@"docref1"], typeof(long), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column fecref1 from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual System.DateTime fecref1
            {
                get
                {
                    return ((System.DateTime)(StiReport.ChangeType(this[@"fecref1"], typeof(System.DateTime), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column nomdoc2 from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string nomdoc2
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"nomdoc2"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column docref2 from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual long docref2
            {
                get
                {
                    return ((long)(StiReport.ChangeType(this[@"docref2"], typeof(long), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column fecref2 from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual System.DateTime fecref2
            {
                get
                {
                    return ((System.DateTime)(StiReport.ChangeType(this[@"fecref2"], typeof(System.DateTime), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column docref3 from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual long docref3
            {
                get
                {
                    return ((long)(StiReport.ChangeType(this[@"docref3"], typeof(long), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column nomdoc3 from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string nomdoc3
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"nomdoc3"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column fecref3 from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual System.DateTime fecref3
            {
                get
                {
                    return ((System.DateTime)(StiReport.ChangeType(this[@"fecref3"], typeof(System.DateTime), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column exento from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual int exento
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this[@"exento"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column subtotaladi from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual decimal subtotaladi
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this[@"subtotaladi"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column exentoadi from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual decimal exentoadi
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this[@"exentoadi"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column descuentosadi from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual decimal descuentosadi
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this[@"descuentosadi"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column recargosadi from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual decimal recargosadi
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this[@"recargosadi"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column netoadi from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual decimal netoadi
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this[@"netoadi"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column ivaadi from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual decimal ivaadi
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this[@"ivaadi"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column totaladi from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual decimal totaladi
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this[@"totaladi"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column plapag from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual int plapag
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this[@"plapag"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column codlis from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual int codlis
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this[@"codlis"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column estado from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual int estado
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this[@"estado"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column gloser from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string gloser
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"gloser"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column codloc from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual int codloc
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this[@"codloc"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column codven from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual int codven
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this[@"codven"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column motivo from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual int motivo
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this[@"motivo"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column nomsuc from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string nomsuc
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"nomsuc"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column nomloc from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual int nomloc
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this[@"nomloc"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column nomven from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string nomven
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"nomven"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column numlin from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual int numlin
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this[@"numlin"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column nomdoc from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string nomdoc
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"nomdoc"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column gircte from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string gircte
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"gircte"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column nompag from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string nompag
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"nompag"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column pattra from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string pattra
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"pattra"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column ruttra from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual int ruttra
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this[@"ruttra"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column digtra from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string digtra
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"digtra"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column dirdes from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string dirdes
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"dirdes"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column comdes from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string comdes
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"comdes"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column ciudad from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string ciudad
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"ciudad"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column ciudes from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string ciudes
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"ciudes"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Gets value of the column regdes from the datasource sp_venImpresion_Doctos_1_6 in the report template.
            /// </summary>
            public virtual string regdes
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this[@"regdes"], typeof(string), true)));
                }
            }
            #endregion StiDataSource Info
        }
    }
}
