/*
 * Supplies the text for the components of a Stimulsoft report that lists sales analysis rows by
 * article, with a summary layout grouped by family (codfam), sub-family (codsub) and article
 * (codbus), and a detailed-movements layout. Each __GetValue handler fills one component's text
 * from a literal, a report variable or the current sp_venEstadistica_Analisis row. Totals are
 * first written as #%#{...} expression text with StoreToPrinted set. The matching _GetValue_End
 * method then returns the final text, built from that component's aggregate services as rows with
 * libro "+" minus rows with libro "-". Two Conditions handlers read the shared tipo field and
 * disable whichever layout was not requested.
 */
using System;
using System.Drawing;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;
namespace StiReports
{
	public partial class Report : Stimulsoft.Report.StiReport
	{
		/// <summary>
		/// Net total for DataBand1. Each aggregate service's value is converted to decimal by
		/// ChangeType and cast, the second is subtracted from the first, and the difference goes
		/// through CheckExcelValue before Text154's own TextFormat turns it into the displayed
		/// string.
		/// </summary>
		public string Text154_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text154.TextFormat.Format(
				
				CheckExcelValue(sender, 
				(decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text154_Sum1).GetValue(), typeof(Decimal), true) - (decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text154_Sum2).GetValue(), typeof(Decimal), true)));
		}
		/// <summary>
		/// The #%# text is only a placeholder, and StoreToPrinted keeps it on the printed component
		/// until Text161_GetValue_End supplies the real figure. Rows whose libro is neither "+" nor
		/// "-" match neither SumIf, so they leave the net unchanged.
		/// </summary>
		public void Text161__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"#%#{
SumIf(DataBand1,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == ""+"")
-
SumIf(DataBand1,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == ""-"")
}";
			e.StoreToPrinted = true;
		}
		/// <summary>
		/// The subtraction order, Sum1 minus Sum2, follows the order of the two SumIf calls in the
		/// expression. For pretot values 100 (+), 50 (+) and 30 (-) the two sums are 150 and 30, so
		/// the result is 150 - 30 = 120 before formatting.
		/// </summary>
		public string Text161_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text161.TextFormat.Format(
				
				CheckExcelValue(sender, 
				(decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text161_Sum1).GetValue(), typeof(Decimal), true) - (decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text161_Sum2).GetValue(), typeof(Decimal), true)));
		}
		
    /// <summary>
    /// Hides the summary layout unless tipo is 2: the component becomes transparent, loses every
    /// border side and is disabled. The border is cloned before Side is changed, so the change is
    /// made on a new StiBorder rather than on the instance the component held before.
    /// DetallePorArticulo_Conditions keeps only tipo 1, so any other tipo disables both layouts.
    /// The sender must implement IStiBrush and IStiBorder and be a StiComponent, or the casts
    /// throw.
    /// </summary>
    private void ResumenporArticulo_Conditions(object sender, System.EventArgs e)
		{
			if (tipo != 2){
				//se asigna transparent a ((Stimulsoft.Report.Components.IStiBrush)sender).Brush
				((Stimulsoft.Report.Components.IStiBrush)sender).Brush = new StiSolidBrush(Color.Transparent);
				//se clona el objeto border
				((Stimulsoft.Report.Components.IStiBorder)sender).Border = (StiBorder)((Stimulsoft.Report.Components.IStiBorder)sender).Border.Clone();
				//se asigna el lado del borde a ninguno
				((Stimulsoft.Report.Components.IStiBorder)sender).Border.Side = StiBorderSides.None;
				//se inicializa enable en false
				((Stimulsoft.Report.Components.StiComponent)sender).Enabled = false;
			}
		}
		public void Text120__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Analisis de Venta por Articulo";
		}
		public void Text128__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Resumen por Articulo\r\n";
		}
		/// <summary>
		/// Builds the filter line from seven fixed pieces joined with no separator, so all spacing
		/// lives inside the label strings. For example, codsuc 0 with nomunineg "A" and nomanalisis
		/// "B" gives "Sucursal:TODAS   U.Negocio:A    Analisis:B  ".
		/// </summary>
		public void Text69__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			Stimulsoft.Report.Events.StiGetValueEventArgs ___e=e;
			string[] __items = new string[7];
			__items[0] = "Sucursal:";
			// A codsuc of 0 prints "TODAS" and any other value prints DatosSucursal.nomsuc. IIF
			// picks one of the two values, so both are read either way.
			__items[1] = ToString(sender, IIF(codsuc == 0, "TODAS", DatosSucursal.nomsuc), true);
			__items[2] = "   U.Negocio:";
			__items[3] = ToString(sender, datosfiltro.nomunineg, true);
			__items[4] = "    Analisis:";
			__items[5] = ToString(sender, datosfiltro.nomanalisis, true);
			__items[6] = "  ";
			//se concatena todo
			___e.Value = string.Concat(__items);
		}
		public void Text127__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Desde:";
		}
		/// <summary>
		/// FecIni passes through CheckExcelValue first and is then shaped by Text121's configured
		/// format, so the date layout is set on the component and not here.
		/// </summary>
		public void Text121__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text121.TextFormat.Format(
				
				CheckExcelValue(sender, 
				FecIni));
		}
		public void Text122__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Hasta:";
		}
		/// <summary>
		/// The end of the date range, formatted the same way as the start in Text121.
		/// </summary>
		public void Text126__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text126.TextFormat.Format(
				
				CheckExcelValue(sender, 
				FecFin));
		}
		/// <summary>
		/// The company name comes from the sp_Registro_Sel source, and the trailing line break
		/// becomes part of the displayed text.
		/// </summary>
		public void Text123__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = ToString(sender, sp_Registro_Sel.empresa, true) + "\r\n";
		}
		/// <summary>
		/// The label and the client name share a single text, followed by three trailing spaces.
		/// </summary>
		public void Text77__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Cliente:" + ToString(sender, (datosfiltro.nomcliente), true) + "   ";
		}
		/// <summary>
		/// Today's date and, in Text118, the current time are both shaped by their component's own
		/// TextFormat.
		/// </summary>
		public void Text124__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text124.TextFormat.Format(
				
				CheckExcelValue(sender, 
				Today));
		}
		public void Text118__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text118.TextFormat.Format(
				
				CheckExcelValue(sender, 
				Time));
		}
		/// <summary>
		/// The page number is deferred in the same way as the totals, because the total page count
		/// is only known once rendering has finished. Text119_GetValue_End returns the formatted
		/// PageNofM value.
		/// </summary>
		public void Text119__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"#%#{PageNofM}";
			e.StoreToPrinted = true;
		}
		public string Text119_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text119.TextFormat.Format(
				
				CheckExcelValue(sender, 
				PageNofM));
		}
		/// <summary>
		/// This value is the grouping key of the family level. Rows that share a codfam fall in one
		/// group, and Text160, Text171, Text174 and Text177 total that group.
		/// </summary>
		public void GroupHeaderBand8__GetValue(System.Object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
		{
			e.Value = sp_venEstadistica_Analisis.codfam;
		}
		/// <summary>
		/// Joins code and name with " - ", so codfam 3 and nomfam "X" give "3 - X".
		/// </summary>
		public void Text132__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = ToString(sender, sp_venEstadistica_Analisis.codfam, true) + " - " + ToString(sender, sp_venEstadistica_Analisis.nomfam, true);
		}
		public void Text133__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Familia:\r\n";
		}
		/// <summary>
		/// The sub-family grouping key. Its groups are totalled by Text158, Text170, Text173 and
		/// Text176, which restart for each sub-family.
		/// </summary>
		public void GroupHeaderBand9__GetValue(System.Object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
		{
			e.Value = sp_venEstadistica_Analisis.codsub;
		}
		public void Text134__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = ToString(sender, sp_venEstadistica_Analisis.codsub, true) + " - " + ToString(sender, sp_venEstadistica_Analisis.nomsub, true);
		}
		public void Text135__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Sub-familia:\r\n";
		}
		/// <summary>
		/// The article grouping key. Its groups feed the per-article figures of Text156, Text144,
		/// Text145, Text90, Text139 and Text146.
		/// </summary>
		public void GroupHeaderBand10__GetValue(System.Object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
		{
			e.Value = sp_venEstadistica_Analisis.codbus;
		}
		/// <summary>
		/// Fixed column captions for the article rows follow.
		/// </summary>
		public void Text137__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Unidades";
		}
		public void Text140__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Articulo";
		}
		public void Text141__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Doc.";
		}
		public void Text142__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Sub Total";
		}
		public void Text143__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Descripción";
		}
		public void Text84__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "U/Medida";
		}
		public void Text131__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Desc. Global";
		}
		public void Text138__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Total";
		}
		/// <summary>
		/// Net pretot for one article group: "+" rows minus "-" rows, scoped to GroupHeaderBand10,
		/// so the sums restart for each article.
		/// </summary>
		public void Text156__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"#%#{
SumIf(GroupHeaderBand10,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == ""+"")
-
SumIf(GroupHeaderBand10,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == ""-"")
}";
			e.StoreToPrinted = true;
		}
		/// <summary>
		/// Sum1 and Sum2 are converted to decimal before they are subtracted, so a null or
		/// non-numeric aggregate result is handled by ChangeType rather than by a direct cast.
		/// </summary>
		public string Text156_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text156.TextFormat.Format(
				
				CheckExcelValue(sender, 
				(decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text156_Sum1).GetValue(), typeof(Decimal), true) - (decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text156_Sum2).GetValue(), typeof(Decimal), true)));
		}
		/// <summary>
		/// Shows the article code alone. Text155 shows its name.
		/// </summary>
		public void Text136__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = ToString(sender, sp_venEstadistica_Analisis.codbus, true);
		}
		public void Text155__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = ToString(sender, sp_venEstadistica_Analisis.nomart, true);
		}
		/// <summary>
		/// Net units per article, cantidad of "+" rows minus cantidad of "-" rows. For example, 10
		/// (+) and 4 (-) give 6, and the result turns negative when the "-" rows outweigh the "+"
		/// rows.
		/// </summary>
		public void Text144__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"#%#{
SumIf(GroupHeaderBand10,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == ""+"")
-
SumIf(GroupHeaderBand10,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == ""-"")
}";
			e.StoreToPrinted = true;
		}
		/// <summary>
		/// Quantities are converted to decimal, so fractional units keep their decimals until
		/// Text144's format is applied.
		/// </summary>
		public string Text144_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text144.TextFormat.Format(
				
				CheckExcelValue(sender, 
				(decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text144_Sum1).GetValue(), typeof(Decimal), true) - (decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text144_Sum2).GetValue(), typeof(Decimal), true)));
		}
		/// <summary>
		/// Counts the distinct documents of an article by combining numinv with coddoc, so several
		/// lines of one document count once. This count ignores libro, so "-" documents add to it
		/// instead of being subtracted.
		/// </summary>
		public void Text145__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"#%#{CountDistinct(GroupHeaderBand10,sp_venEstadistica_Analisis.numinv & sp_venEstadistica_Analisis.coddoc)}";
			e.StoreToPrinted = true;
		}
		/// <summary>
		/// Unlike the sums, this aggregate is converted to Int64, because it is a count.
		/// </summary>
		public string Text145_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text145.TextFormat.Format(
				
				CheckExcelValue(sender, 
				(long) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text145_CountDistinct).GetValue(), typeof(Int64), true)));
		}
		/// <summary>
		/// MaxStr keeps the greatest abruni string of the group, so a single unit abbreviation is
		/// shown. If an article's rows carry different units, only the one that sorts last appears.
		/// </summary>
		public void Text90__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"#%#{MaxStr(GroupHeaderBand10,sp_venEstadistica_Analisis.abruni)}";
			e.StoreToPrinted = true;
		}
		/// <summary>
		/// The aggregate result is converted to String before formatting.
		/// </summary>
		public string Text90_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text90.TextFormat.Format(
				
				CheckExcelValue(sender, 
				(string) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text90_MaxStr).GetValue(), typeof(String), true)));
		}
		/// <summary>
		/// Net global discount per article, using the same "+" minus "-" rule as the amounts.
		/// </summary>
		public void Text139__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"#%#{
SumIf(GroupHeaderBand10,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == ""+"")
-
SumIf(GroupHeaderBand10,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == ""-"")
}";
			e.StoreToPrinted = true;
		}
		public string Text139_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text139.TextFormat.Format(
				
				CheckExcelValue(sender, 
				(decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text139_Sum1).GetValue(), typeof(Decimal), true) - (decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text139_Sum2).GetValue(), typeof(Decimal), true)));
		}
		/// <summary>
		/// Net amount after the global discount per article. This is the "Total" column, next to
		/// Sub Total (pretot) and Desc. Global (descuentoglobal).
		/// </summary>
		public void Text146__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"#%#{
SumIf(GroupHeaderBand10,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == ""+"")
-
SumIf(GroupHeaderBand10,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == ""-"")
}";
			e.StoreToPrinted = true;
		}
		public string Text146_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text146.TextFormat.Format(
				
				CheckExcelValue(sender, 
				(decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text146_Sum1).GetValue(), typeof(Decimal), true) - (decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text146_Sum2).GetValue(), typeof(Decimal), true)));
		}
		public void Text157__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "TOTAL SUB-FAMILIA";
		}
		/// <summary>
		/// Same pretotDescGlobal net as Text146, but scoped to GroupHeaderBand9, so it adds up
		/// every article in the current sub-family.
		/// </summary>
		public void Text158__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"#%#{
SumIf(GroupHeaderBand9,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == ""+"")
-
SumIf(GroupHeaderBand9,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == ""-"")
}";
			e.StoreToPrinted = true;
		}
		public string Text158_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text158.TextFormat.Format(
				
				CheckExcelValue(sender, 
				(decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text158_Sum1).GetValue(), typeof(Decimal), true) - (decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text158_Sum2).GetValue(), typeof(Decimal), true)));
		}
		/// <summary>
		/// Sub-family net units: "+" cantidad minus "-" cantidad across the whole sub-family group.
		/// </summary>
		public void Text170__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"#%#{
SumIf(GroupHeaderBand9,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == ""+"")
-
SumIf(GroupHeaderBand9,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == ""-"")
}";
			e.StoreToPrinted = true;
		}
		public string Text170_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text170.TextFormat.Format(
				
				CheckExcelValue(sender, 
				(decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text170_Sum1).GetValue(), typeof(Decimal), true) - (decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text170_Sum2).GetValue(), typeof(Decimal), true)));
		}
		/// <summary>
		/// Sub-family net pretot, which pairs with Text156 at the article level.
		/// </summary>
		public void Text173__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"#%#{
SumIf(GroupHeaderBand9,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == ""+"")
-
SumIf(GroupHeaderBand9,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == ""-"")
}";
			e.StoreToPrinted = true;
		}
		public string Text173_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text173.TextFormat.Format(
				
				CheckExcelValue(sender, 
				(decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text173_Sum1).GetValue(), typeof(Decimal), true) - (decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text173_Sum2).GetValue(), typeof(Decimal), true)));
		}
		/// <summary>
		/// Sub-family net global discount, the sub-family counterpart of Text139.
		/// </summary>
		public void Text176__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"#%#{
SumIf(GroupHeaderBand9,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == ""+"")
-
SumIf(GroupHeaderBand9,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == ""-"")
}";
			e.StoreToPrinted = true;
		}
		public string Text176_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text176.TextFormat.Format(
				
				CheckExcelValue(sender, 
				(decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text176_Sum1).GetValue(), typeof(Decimal), true) - (decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text176_Sum2).GetValue(), typeof(Decimal), true)));
		}
		public void Text159__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "TOTAL FAMILIA";
		}
		/// <summary>
		/// Family-level net pretotDescGlobal. Scoping to GroupHeaderBand8 spans every sub-family
		/// and article inside the current family.
		/// </summary>
		public void Text160__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"#%#{
SumIf(GroupHeaderBand8,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == ""+"")
-
SumIf(GroupHeaderBand8,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == ""-"")
}";
			e.StoreToPrinted = true;
		}
		public string Text160_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text160.TextFormat.Format(
				
				CheckExcelValue(sender, 
				(decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text160_Sum1).GetValue(), typeof(Decimal), true) - (decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text160_Sum2).GetValue(), typeof(Decimal), true)));
		}
		/// <summary>
		/// Family net units, with the same sign rule as the lower levels.
		/// </summary>
		public void Text171__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"#%#{
SumIf(GroupHeaderBand8,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == ""+"")
-
SumIf(GroupHeaderBand8,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == ""-"")
}";
			e.StoreToPrinted = true;
		}
		public string Text171_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text171.TextFormat.Format(
				
				CheckExcelValue(sender, 
				(decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text171_Sum1).GetValue(), typeof(Decimal), true) - (decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text171_Sum2).GetValue(), typeof(Decimal), true)));
		}
		/// <summary>
		/// Family net pretot.
		/// </summary>
		public void Text174__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"#%#{
SumIf(GroupHeaderBand8,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == ""+"")
-
SumIf(GroupHeaderBand8,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == ""-"")
}";
			e.StoreToPrinted = true;
		}
		public string Text174_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text174.TextFormat.Format(
				
				CheckExcelValue(sender, 
				(decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text174_Sum1).GetValue(), typeof(Decimal), true) - (decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text174_Sum2).GetValue(), typeof(Decimal), true)));
		}
		/// <summary>
		/// Family net global discount.
		/// </summary>
		public void Text177__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"#%#{
SumIf(GroupHeaderBand8,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == ""+"")
-
SumIf(GroupHeaderBand8,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == ""-"")
}";
			e.StoreToPrinted = true;
		}
		public string Text177_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text177.TextFormat.Format(
				
				CheckExcelValue(sender, 
				(decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text177_Sum1).GetValue(), typeof(Decimal), true) - (decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text177_Sum2).GetValue(), typeof(Decimal), true)));
		}
		public void Text163__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "TOTAL GENERAL ";
		}
		/// <summary>
		/// Grand total of pretotDescGlobal over DataBand4, so it covers every row of that band
		/// rather than a single group. With 120 (+) and 20 (-) across all rows it shows 100.
		/// </summary>
		public void Text164__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"#%#{
SumIf(DataBand4,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == ""+"")
-
SumIf(DataBand4,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == ""-"")
}";
			e.StoreToPrinted = true;
		}
		public string Text164_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text164.TextFormat.Format(
				
				CheckExcelValue(sender, 
				(decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text164_Sum1).GetValue(), typeof(Decimal), true) - (decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text164_Sum2).GetValue(), typeof(Decimal), true)));
		}
		/// <summary>
		/// Grand net units across DataBand4.
		/// </summary>
		public void Text172__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"#%#{
SumIf(DataBand4,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == ""+"")
-
SumIf(DataBand4,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == ""-"")
}";
			e.StoreToPrinted = true;
		}
		public string Text172_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text172.TextFormat.Format(
				
				CheckExcelValue(sender, 
				(decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text172_Sum1).GetValue(), typeof(Decimal), true) - (decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text172_Sum2).GetValue(), typeof(Decimal), true)));
		}
		/// <summary>
		/// Grand net pretot across DataBand4.
		/// </summary>
		public void Text175__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"#%#{
SumIf(DataBand4,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == ""+"")
-
SumIf(DataBand4,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == ""-"")
}";
			e.StoreToPrinted = true;
		}
		public string Text175_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text175.TextFormat.Format(
				
				CheckExcelValue(sender, 
				(decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text175_Sum1).GetValue(), typeof(Decimal), true) - (decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text175_Sum2).GetValue(), typeof(Decimal), true)));
		}
		/// <summary>
		/// Grand net global discount across DataBand4. It completes the set, with the family,
		/// sub-family and article figures of the same column.
		/// </summary>
		public void Text178__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"#%#{
SumIf(DataBand4,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == ""+"")
-
SumIf(DataBand4,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == ""-"")
}";
			e.StoreToPrinted = true;
		}
		public string Text178_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text178.TextFormat.Format(
				
				CheckExcelValue(sender, 
				(decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text178_Sum1).GetValue(), typeof(Decimal), true) - (decimal) ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService) Text178_Sum2).GetValue(), typeof(Decimal), true)));
		}
		
    /// <summary>
    /// Counterpart of ResumenporArticulo_Conditions for the detailed layout: that component stays
    /// enabled only when tipo is 1, and is otherwise made transparent, left without borders on a
    /// cloned StiBorder, and disabled.
    /// </summary>
    private void DetallePorArticulo_Conditions(object sender, System.EventArgs e)
		{
			if (tipo != 1){
				//se asigna transparent a ((Stimulsoft.Report.Components.IStiBrush)sender).Brush
				((Stimulsoft.Report.Components.IStiBrush)sender).Brush = new StiSolidBrush(Color.Transparent);
				//se clona el objeto border
				((Stimulsoft.Report.Components.IStiBorder)sender).Border = (StiBorder)((Stimulsoft.Report.Components.IStiBorder)sender).Border.Clone();
				//se asigna el lado del borde a ninguno
				((Stimulsoft.Report.Components.IStiBorder)sender).Border.Side = StiBorderSides.None;
				//se inicializa enable en false
				((Stimulsoft.Report.Components.StiComponent)sender).Enabled = false;
			}
		}
		public void Text22__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Ventas Analisis por Articulo\r\n";
		}
		/// <summary>
		/// Text23 and Text35 repeat the FecIni to FecFin range of Text121 and Text126 for the
		/// detailed layout, each shaped by its own component format.
		/// </summary>
		public void Text23__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text23.TextFormat.Format(
				
				CheckExcelValue(sender, 
				FecIni));
		}
		public void Text24__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Hasta:";
		}
		public void Text25__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = ToString(sender, sp_Registro_Sel.empresa, true) + "\r\n";
		}
		public void Text26__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text26.TextFormat.Format(
				
				CheckExcelValue(sender, 
				Today));
		}
		/// <summary>
		/// Uses the same branch rule as Text69, where codsuc 0 prints "TODAS", but with the label
		/// and value in one string.
		/// </summary>
		public void Text33__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Sucursal:" + ToString(sender, IIF(codsuc == 0, "TODAS", DatosSucursal.nomsuc), true);
		}
		public void Text35__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text35.TextFormat.Format(
				
				CheckExcelValue(sender, 
				FecFin));
		}
		public void Text36__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Desde:";
		}
		public void Text37__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Movimientos Detallados";
		}
	}
}
