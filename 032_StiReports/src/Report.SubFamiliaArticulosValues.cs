/*
 * Supplies the values of a sales-margin report's text components. The report groups records from
 * the sp_venMargenVentas data source by family (codfam), subfamily (codsub) and search code
 * (codbus). Most total cells work in two steps. First, a __GetValue handler sets a "#%#{...}"
 * expression and StoreToPrinted. Then the matching _GetValue_End method turns that component's
 * aggregate fields (Text…_Sum or _Sum1 to _Sum4) into the final formatted string. The field
 * Calculo chooses between a cost ratio (0) and a margin ratio (1) for the percentage cells, and
 * tipo decides in MargenArticulos_Conditions whether the affected components stay enabled.
 */
namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Picks Text138_Sum1/Text138_Sum2 when Calculo is 0 and Text138_Sum3/Text138_Sum4 when
        /// Calculo is 1, each formatted with {0:0.00%}. Both quotients are computed as arguments
        /// before Switch runs. Because decimal division by zero throws DivideByZeroException, each
        /// denominator must be non-zero whatever Calculo is.
        /// </summary>
        public string Text138_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text138.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)Stimulsoft.Report.Dictionary.StiFunctionsProgrammingShortcut.Switch((object)(Calculo == 0), (object)this.Format("{0:0.00%}", (object)((decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text138_Sum1).GetValue(), typeof(decimal), true) / (decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text138_Sum2).GetValue(), typeof(decimal), true))), (object)(Calculo == 1), (object)this.Format("{0:0.00%}", (object)((decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text138_Sum3).GetValue(), typeof(decimal), true) / (decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text138_Sum4).GetValue(), typeof(decimal), true))))));
        }

        /// <summary>
        /// Stores the subtotal expression instead of a number, with StoreToPrinted set.
        /// Text139_GetValue_End then supplies the value from Text139_Sum, which aggregates
        /// descuento over the GroupHeaderBand3 scope.
        /// </summary>
        public void Text139__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }
        /// <summary>
        /// Reads Text139_Sum, converts it to decimal with ChangeType, and passes it through
        /// CheckExcelValue and the component's TextFormat. The other single-sum _End methods below
        /// follow this pattern, changing only the aggregate field and the component.
        /// </summary>
        public string Text139_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text139.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text139_Sum).GetValue(), typeof(decimal), true)));
        }

        /// <summary>
        /// Same deferred pattern for the cantidad total over GroupHeaderBand3. The value reaches
        /// TextFormat as a decimal because of the ChangeType target, even though it is a quantity.
        /// </summary>
        public void Text140__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }
        public string Text140_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text140.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text140_Sum).GetValue(), typeof(decimal), true)));
        }

        public void Text141__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }
        public string Text141_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text141.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text141_Sum).GetValue(), typeof(decimal), true)));
        }

        /// <summary>
        /// The expression is a difference of two sums, and Text142_GetValue_End reproduces it as
        /// Text142_Sum1 minus Text142_Sum2.
        /// </summary>
        public void Text142__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSum(GroupHeaderBand3,sp_venMargenVentas.precioventa)\r\n-\r\nSum(GroupHeaderBand3,sp_venMargenVentas.totalcosto)\r\n}";
            e.StoreToPrinted = true;
        }
        /// <summary>
        /// Subtracts in decimal. For example, precioventa summing to 1500 and totalcosto to 1100
        /// gives 400 before TextFormat is applied.
        /// </summary>
        public string Text142_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text142.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)((decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text142_Sum1).GetValue(), typeof(decimal), true) - (decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text142_Sum2).GetValue(), typeof(decimal), true))));
        }

        /// <summary>
        /// Row-level value read directly from the current sp_venMargenVentas record, so it needs no
        /// deferred step.
        /// </summary>
        public void Text143__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text143.TextFormat.Format((object)this.CheckExcelValue(sender, (object)sp_venMargenVentas.codsub));
        }

        public void Text145__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text145.TextFormat.Format((object)this.CheckExcelValue(sender, (object)sp_venMargenVentas.nomsub));
        }

        /// <summary>
        /// Fixed caption; the Text405 to Text412 sums next to it use GroupHeaderBand2 as their
        /// scope.
        /// </summary>
        public void Text404__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total Familia";
        }

        /// <summary>
        /// Text405 to Text410 repeat the deferred pattern over GroupHeaderBand2. Each _End method
        /// must read the aggregate field whose name matches its own component.
        /// </summary>
        public void Text405__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_venMargenVentas.precioventa)}";
            e.StoreToPrinted = true;
        }
        public string Text405_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text405.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text405_Sum).GetValue(), typeof(decimal), true)));
        }

        public void Text406__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }
        public string Text406_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text406.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text406_Sum).GetValue(), typeof(decimal), true)));
        }

        public void Text407__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }
        public string Text407_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text407.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text407_Sum).GetValue(), typeof(decimal), true)));
        }

        public void Text408__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }
        public string Text408_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text408.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text408_Sum).GetValue(), typeof(decimal), true)));
        }

        public void Text409__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }
        public string Text409_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text409.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text409_Sum).GetValue(), typeof(decimal), true)));
        }

        /// <summary>
        /// Takes the summed MARGEN column as stored, rather than deriving it from precioventa and
        /// totalcosto as Text142 and Text162 do.
        /// </summary>
        public void Text410__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSum(GroupHeaderBand2,sp_venMargenVentas.MARGEN)\r\n}";
            e.StoreToPrinted = true;
        }
        public string Text410_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text410.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text410_Sum).GetValue(), typeof(decimal), true)));
        }

        /// <summary>
        /// Calculo 0 gives totalcosto over precioventa and Calculo 1 gives MARGEN over precioventa,
        /// both as {0:0.00%}. The expression ends with a line break, which is why
        /// Text412_GetValue_End appends "\r\n".
        /// </summary>
        public void Text412__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Switch(\r\n    Calculo == 0, \r\n    Format(\r\n        \"{0:0.00%}\", \r\n        Sum(GroupHeaderBand2, sp_venMargenVentas.totalcosto) / Sum(GroupHeaderBand2, sp_venMargenVentas.precioventa)\r\n    ),\r\n    Calculo == 1, \r\n    Format(\r\n        \"{0:0.00%}\", \r\n        Sum(GroupHeaderBand2, sp_venMargenVentas.MARGEN) / Sum(GroupHeaderBand2, sp_venMargenVentas.precioventa)\r\n    )\r\n)}\r\n";
            e.StoreToPrinted = true;
        }
        /// <summary>
        /// Sum1/Sum2 feed the first branch and Sum3/Sum4 the second, and both divisions run before
        /// Switch chooses. Example: totalcosto 1100 over precioventa 1500 is about 0.7333, shown as
        /// 73.33%. MARGEN 400 over 1500 shows as 26.67%. The percent format multiplies by 100, and
        /// the decimal separator follows the current culture.
        /// </summary>
        public string Text412_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text412.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(Stimulsoft.Report.Dictionary.StiFunctionsProgrammingShortcut.Switch((object)(Calculo == 0), (object)this.Format("{0:0.00%}", (object)((decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text412_Sum1).GetValue(), typeof(decimal), true) / (decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text412_Sum2).GetValue(), typeof(decimal), true))), (object)(Calculo == 1), (object)this.Format("{0:0.00%}", (object)((decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text412_Sum3).GetValue(), typeof(decimal), true) / (decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text412_Sum4).GetValue(), typeof(decimal), true)))) + "\r\n")));
        }

        /// <summary>
        /// Same single-sum pattern with DataBand2 as the aggregation scope, placed alongside the
        /// "Total Informe" caption of Text155.
        /// </summary>
        public void Text156__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand2,sp_venMargenVentas.precioventa)}";
            e.StoreToPrinted = true;
        }
        public string Text156_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text156.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text156_Sum).GetValue(), typeof(decimal), true)));
        }

        public void Text157__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand2,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }
        public string Text157_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text157.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text157_Sum).GetValue(), typeof(decimal), true)));
        }

        /// <summary>
        /// Same cost/margin Switch as Text412, but over DataBand2. This expression has no trailing
        /// line break, so Text158_GetValue_End adds none.
        /// </summary>
        public void Text158__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Switch(\r\n    Calculo == 0, \r\n    Format(\r\n        \"{0:0.00%}\", \r\n        Sum(DataBand2, sp_venMargenVentas.totalcosto) / Sum(DataBand2, sp_venMargenVentas.precioventa)\r\n    ),\r\n    Calculo == 1, \r\n    Format(\r\n        \"{0:0.00%}\", \r\n        Sum(DataBand2, sp_venMargenVentas.MARGEN) / Sum(DataBand2, sp_venMargenVentas.precioventa)\r\n    )\r\n)}";
            e.StoreToPrinted = true;
        }
        public string Text158_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text158.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)Stimulsoft.Report.Dictionary.StiFunctionsProgrammingShortcut.Switch((object)(Calculo == 0), (object)this.Format("{0:0.00%}", (object)((decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text158_Sum1).GetValue(), typeof(decimal), true) / (decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text158_Sum2).GetValue(), typeof(decimal), true))), (object)(Calculo == 1), (object)this.Format("{0:0.00%}", (object)((decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text158_Sum3).GetValue(), typeof(decimal), true) / (decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text158_Sum4).GetValue(), typeof(decimal), true))))));
        }

        public void Text159__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand2,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }
        public string Text159_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text159.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text159_Sum).GetValue(), typeof(decimal), true)));
        }

        /// <summary>
        /// Report-level counterpart of the other pretot totals, finished by Text161_GetValue_End
        /// from Text161_Sum.
        /// </summary>
        public void Text160__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand2,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }
        public string Text160_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text160.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text160_Sum).GetValue(), typeof(decimal), true)));
        }

        public void Text161__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand2,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }
        public string Text161_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text161.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text161_Sum).GetValue(), typeof(decimal), true)));
        }

        /// <summary>
        /// Report-level counterpart of Text142: the precioventa sum minus the totalcosto sum over
        /// DataBand2, finished by Text162_GetValue_End.
        /// </summary>
        public void Text162__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSum(DataBand2,sp_venMargenVentas.precioventa)\r\n-\r\nSum(DataBand2,sp_venMargenVentas.totalcosto)\r\n}";
            e.StoreToPrinted = true;
        }
        public string Text162_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text162.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)((decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text162_Sum1).GetValue(), typeof(decimal), true) - (decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text162_Sum2).GetValue(), typeof(decimal), true))));
        }

        public void Text155__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total Informe";
        }

        /// <summary>
        /// Runs for each component bound to this condition. Unless tipo equals 4, it sets the fill
        /// to transparent, removes every border side and disables the component, so only tipo 4
        /// leaves these components shown. The border is replaced by its Clone before Side is
        /// changed, so the change lands on the copy, not on the border object the component held
        /// before.
        /// </summary>
        private void MargenArticulos_Conditions(object sender, System.EventArgs e)
        {
            if (tipo != 4)
            {
                ((Stimulsoft.Report.Components.IStiBrush)sender).Brush = (Stimulsoft.Base.Drawing.StiBrush)(new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent));
                ((Stimulsoft.Report.Components.IStiBorder)sender).Border = (Stimulsoft.Base.Drawing.StiBorder)((Stimulsoft.Report.Components.IStiBorder)sender).Border.Clone();
                ((Stimulsoft.Report.Components.IStiBorder)sender).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((Stimulsoft.Report.Components.StiComponent)sender).Enabled = false;
            }
        }

        /// <summary>
        /// Print time, shaped by Text225's TextFormat after CheckExcelValue.
        /// </summary>
        public void Text225__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text225.TextFormat.Format((object)this.CheckExcelValue(sender, (object)this.Time));
        }

        /// <summary>
        /// The page-number text is deferred like the sums; Text226_GetValue_End supplies PageNofM
        /// at the end.
        /// </summary>
        public void Text226__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }
        public string Text226_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text226.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)this.PageNofM));
        }

        public void Text163__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Informe Margen de Ventas";
        }

        /// <summary>
        /// The start (FecIni) and end (FecFin, in Text168) of the reported range are shaped by each
        /// component's own TextFormat.
        /// </summary>
        public void Text164__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text164.TextFormat.Format((object)this.CheckExcelValue(sender, (object)FecIni));
        }

        public void Text165__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta:";
        }

        /// <summary>
        /// The company name from sp_Registro_Sel is followed by a line break in the output.
        /// </summary>
        public void Text166__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, (object)sp_Registro_Sel.empresa, true) + "\r\n";
        }

        public void Text167__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text167.TextFormat.Format((object)this.CheckExcelValue(sender, (object)this.Today));
        }

        public void Text168__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text168.TextFormat.Format((object)this.CheckExcelValue(sender, (object)FecFin));
        }

        public void Text169__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde";
        }

        public void Text170__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Artículos";
        }

        public void Text398__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Tipo Margen:";
        }

        /// <summary>
        /// Any Calculo other than 1 is labelled "Costo", including values for which the percentage
        /// Switch cells have no branch.
        /// </summary>
        public void Text314__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, (object)this.IIF(Calculo == 1, (object)"Ventas", (object)"Costo"), true);
        }

        /// <summary>
        /// Group condition for GroupHeaderBand4: records are grouped by the codfam value of the
        /// current row.
        /// </summary>
        public void GroupHeaderBand4__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = (object)sp_venMargenVentas.codfam;
        }

        /// <summary>
        /// The run of spaces after the label is part of the output text; Text172 uses shorter
        /// padding for its longer label.
        /// </summary>
        public void Text171__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Familia:            " + this.ToString(sender, (object)sp_venMargenVentas.nomfam, true);
        }

        /// <summary>
        /// Subfamily-level grouping by codsub. Its GroupHeaderBand8 aggregates feed the percentage
        /// in Text271.
        /// </summary>
        public void GroupHeaderBand8__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = (object)sp_venMargenVentas.codsub;
        }

        public void Text172__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Sub Familia:    " + this.ToString(sender, (object)sp_venMargenVentas.nomsub, true);
        }

        /// <summary>
        /// Search-code-level grouping by codbus. The Text176 to Text181 totals use GroupHeaderBand9
        /// as their scope.
        /// </summary>
        public void GroupHeaderBand9__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = (object)sp_venMargenVentas.codbus;
        }

        /// <summary>
        /// The column-header captions from here through Text199 are fixed strings with no data
        /// binding.
        /// </summary>
        public void Text182__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cód. Barra";
        }

        public void Text183__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cant.";
        }

        public void Text184__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cód. Bus.";
        }

        /// <summary>
        /// This caption carries a trailing line break, unlike its neighbours.
        /// </summary>
        public void Text185__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Información Articulo\r\n";
        }

        public void Text186__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Venta";
        }

        public void Text187__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total";
        }

        public void Text188__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Sub-Total";
        }

        public void Text189__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Monto";
        }

        public void Text190__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desc.";
        }

        public void Text191__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Neto";
        }

        public void Text192__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Venta";
        }

        public void Text193__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total";
        }

        public void Text194__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Costo";
        }

        public void Text195__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Monto";
        }

        public void Text196__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Margen";
        }

        public void Text197__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Porc.";
        }

        public void Text198__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Margen";
        }

        public void Text199__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Descripción";
        }

        /// <summary>
        /// Shows the margin percentage only when Calculo is 1; otherwise the expression yields an
        /// empty string.
        /// </summary>
        public void Text271__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nIIF(\r\n(Calculo==1)\r\n,Format(\"{0:0.00%}\", \r\n((Sum(GroupHeaderBand8,sp_venMargenVentas.precioventa)\r\n-\r\nSum(GroupHeaderBand8,sp_venMargenVentas.totalcosto))\r\n / \r\nSum(GroupHeaderBand8,sp_venMargenVentas.precioventa)))\r\n,\r\n\"\"\r\n)}\r\n";
            e.StoreToPrinted = true;
        }
        /// <summary>
        /// Computes (Sum1 − Sum2) / Sum3 over GroupHeaderBand8. For example, sales 1500 and cost
        /// 1100 give 400/1500, shown as 26.67%. IIF is an ordinary method call, so the division
        /// runs before the Calculo test, and a zero Sum3 throws even when the empty branch would
        /// win. When Calculo is not 1, the cell receives only the appended "\r\n".
        /// </summary>
        public string Text271_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text271.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(this.IIF(Calculo == 1, (object)this.Format("{0:0.00%}", (object)(((decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text271_Sum1).GetValue(), typeof(decimal), true) - (decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text271_Sum2).GetValue(), typeof(decimal), true)) / (decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text271_Sum3).GetValue(), typeof(decimal), true))), (object)"") + "\r\n")));
        }

        public void Text176__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand9,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }
        public string Text176_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text176.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text176_Sum).GetValue(), typeof(decimal), true)));
        }

        public void Text179__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand9,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }
        public string Text179_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text179.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text179_Sum).GetValue(), typeof(decimal), true)));
        }

        /// <summary>
        /// The margin at the search-code level is the MARGEN column sum, as in Text410 at the
        /// GroupHeaderBand2 level.
        /// </summary>
        public void Text180__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSum(GroupHeaderBand9,sp_venMargenVentas.MARGEN)\r\n}";
            e.StoreToPrinted = true;
        }
        public string Text180_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text180.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text180_Sum).GetValue(), typeof(decimal), true)));
        }

        /// <summary>
        /// Same cost/margin Switch as Text412, using GroupHeaderBand9 as the scope. Its trailing
        /// line break is matched by the "\r\n" that Text181_GetValue_End appends.
        /// </summary>
        public void Text181__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Switch(\r\n    Calculo == 0, \r\n    Format(\r\n        \"{0:0.00%}\", \r\n        Sum(GroupHeaderBand9, sp_venMargenVentas.totalcosto) / Sum(GroupHeaderBand9, sp_venMargenVentas.precioventa)\r\n    ),\r\n    Calculo == 1, \r\n    Format(\r\n        \"{0:0.00%}\", \r\n        Sum(GroupHeaderBand9, sp_venMargenVentas.MARGEN) / Sum(GroupHeaderBand9, sp_venMargenVentas.precioventa)\r\n    )\r\n)}\r\n";
            e.StoreToPrinted = true;
        }
        public string Text181_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text181.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(Stimulsoft.Report.Dictionary.StiFunctionsProgrammingShortcut.Switch((object)(Calculo == 0), (object)this.Format("{0:0.00%}", (object)((decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text181_Sum1).GetValue(), typeof(decimal), true) / (decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text181_Sum2).GetValue(), typeof(decimal), true))), (object)(Calculo == 1), (object)this.Format("{0:0.00%}", (object)((decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text181_Sum3).GetValue(), typeof(decimal), true) / (decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text181_Sum4).GetValue(), typeof(decimal), true)))) + "\r\n")));
        }

        /// <summary>
        /// The current row's codbus goes through this.ToString with the component as sender, not
        /// through TextFormat.Format as in Text143.
        /// </summary>
        public void Text289__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, (object)sp_venMargenVentas.codbus, true);
        }

        /// <summary>
        /// Barcode of the current row, converted the same way as Text289.
        /// </summary>
        public void Text290__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, (object)sp_venMargenVentas.codbar, true);
        }
    }
}
