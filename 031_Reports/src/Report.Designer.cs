namespace Reports
{
    using System;
    using System.Drawing;
    using System.Windows.Forms;
    using Stimulsoft.Controls;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Dialogs;
    using Stimulsoft.Report.Components;
    
    public partial class Report : Stimulsoft.Report.StiReport
    {
        private void ReportTitleBand4_Conditions(object sender, EventArgs e)
        {
                            if (Tipo != 1)
                {
                    ((IStiBrush)sender).Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
                    ((IStiBorder)sender).Border = (StiBorder)((IStiBorder)sender).Border.Clone();
                    ((IStiBorder)sender).Border.Side = StiBorderSides.None;
                    ((StiComponent)sender).Enabled = false;
                }

        }




public void Text63__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = "Libro de Ventas\r\n";
}
public void Text64__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = "Desde ";
}
public void Text65__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = "Hasta";
}
public void Text66__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = Text66.TextFormat.Format(CheckExcelValue(sender, this.FECINI));
}
public void Text67__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = Text67.TextFormat.Format(CheckExcelValue(sender, this.FECFIN));
}
public void Text69__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = "CUADRO DE RESUMEN";
}
public void Text70__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = "Exento";
}
public void Text74__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = "Iva";
}
public void Text75__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = "Total";
}
public void Text76__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = "Neto";
}
public void Text80__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = "Cant. Doc.";
}
public void Text81__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = "      Tipo Documento";
}
public void Text86__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = "Adicional";
}
public void GroupHeaderBand2__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
{
    e.Value = this.sp_venLibro_Venta.codsii;
}



    public void Text33__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
    {
        e.Value = "#%#{Sum(sp_venLibro_Venta.exento)}";
        e.StoreToPrinted = true;
    }

    public string Text33_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
    {
                                                        return Text33.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(this.Text33_Sum.GetValue(), typeof(decimal), true)));
    }
    public void Text35__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
    {
        e.Value = "#%#{Sum(sp_venLibro_Venta.neto)}";
        e.StoreToPrinted = true;
    }

    public string Text35_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
    {
                                                        return Text35.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(this.Text35_Sum.GetValue(), typeof(decimal), true)));
    }
    public void Text39__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
    {
        e.Value = "#%#{Sum(sp_venLibro_Venta.iva)}";
        e.StoreToPrinted = true;
    }

    public string Text39_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
    {
                                                        return Text39.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(this.Text39_Sum.GetValue(), typeof(decimal), true)));
    }
    public void Text45__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
    {
        e.Value = "#%#{Sum(sp_venLibro_Venta.total)}";
        e.StoreToPrinted = true;
    }

    public string Text45_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
    {
                                                        return Text45.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(this.Text45_Sum.GetValue(), typeof(decimal), true)));
    }
    public void Text30__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
    {
        e.Value = (string)(this.ToString(sender, this.sp_venLibro_Venta.codsii, true) + (" - " + (string)this.ToString(sender, this.sp_venLibro_Venta.nomdoc, true)));
    }
    public void Text31__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
    {
        e.Value = "#%#{SumD(DataBand1,sp_venLibro_Venta.cantidaddoc)}";
        e.StoreToPrinted = true;
    }

    public string Text31_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
    {
                                                        return Text31.TextFormat.Format(CheckExcelValue(sender, (double)ChangeType(this.Text31_SumD.GetValue(), typeof(double), true)));
    }
    public void Text87__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
    {
        e.Value = "#%#{Sum(sp_venLibro_Venta.totimpadi)}";
        e.StoreToPrinted = true;
    }

    public string Text87_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
    {
                                                        return Text87.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(this.Text87_Sum.GetValue(), typeof(decimal), true)));
    }
        public void Text49__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
    {
        e.Value = "#%#{SumIf(Datasp_venLibro_Venta,sp_venLibro_Venta.total,sp_venLibro_Venta.libro == \"+\") - SumIf(Datasp_venLibro_Venta,sp_venLibro_Venta.total,sp_venLibro_Venta.libro == \"-\")}";
        e.StoreToPrinted = true;
    }

    public string Text49_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
    {
                                                        return Text49.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(this.Text49_Sum1.GetValue(), typeof(decimal), true) - (decimal)ChangeType(this.Text49_Sum2.GetValue(), typeof(decimal), true)));
    }
    public void Text59__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
    {
        e.Value = "#%#{SumIf(Datasp_venLibro_Venta,sp_venLibro_Venta.iva,sp_venLibro_Venta.libro == \"+\") - SumIf(Datasp_venLibro_Venta,sp_venLibro_Venta.iva,sp_venLibro_Venta.libro == \"-\")}";
        e.StoreToPrinted = true;
    }

    public string Text59_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
    {
                                                        return Text59.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(this.Text59_Sum1.GetValue(), typeof(decimal), true) - (decimal)ChangeType(this.Text59_Sum2.GetValue(), typeof(decimal), true)));
    }
    public void Text60__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
    {
        e.Value = "#%#{SumIf(Datasp_venLibro_Venta,sp_venLibro_Venta.neto,sp_venLibro_Venta.libro == \"+\") - SumIf(Datasp_venLibro_Venta,sp_venLibro_Venta.neto,sp_venLibro_Venta.libro == \"-\")}";
        e.StoreToPrinted = true;
    }

    public string Text60_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
    {
                                                        return Text60.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(this.Text60_Sum1.GetValue(), typeof(decimal), true) - (decimal)ChangeType(this.Text60_Sum2.GetValue(), typeof(decimal), true)));
    }
    public void Text47__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
    {
        e.Value = "#%#{SumIf(Datasp_venLibro_Venta,sp_venLibro_Venta.exento,sp_venLibro_Venta.libro == \"+\") - SumIf(Datasp_venLibro_Venta,sp_venLibro_Venta.exento,sp_venLibro_Venta.libro == \"-\")}";
        e.StoreToPrinted = true;
    }

    public string Text47_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
    {
                                                        return Text47.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(this.Text47_Sum1.GetValue(), typeof(decimal), true) - (decimal)ChangeType(this.Text47_Sum2.GetValue(), typeof(decimal), true)));
    }
     public void Text84__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
    {
        e.Value = "TOTAL VENTAS\r\n";
    }
        public void Text85__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
    {
        e.Value = "#%#{Sum(DataBand1,sp_venLibro_Venta.cantidaddoc)}";
        e.StoreToPrinted = true;
    }

    public string Text85_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
    {
                                                        return Text85.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(this.Text85_Sum.GetValue(), typeof(decimal), true)));
    }
    public void Text89__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
    {
        e.Value = "#%#{SumIf(Datasp_venLibro_Venta,sp_venLibro_Venta.totimpadi,sp_venLibro_Venta.libro == \"+\") - SumIf(Datasp_venLibro_Venta,sp_venLibro_Venta.totimpadi,sp_venLibro_Venta.libro == \"-\")}";
        e.StoreToPrinted = true;
    }

    public string Text89_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
    {
                                                        return Text89.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(this.Text89_Sum1.GetValue(), typeof(decimal), true) - (decimal)ChangeType(this.Text89_Sum2.GetValue(), typeof(decimal), true)));
    }


public void GroupHeaderImpuestos__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
{
    e.Value = this.Impuestos.codigo;
}
public void Text92__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = "Porcentaje";
}
public void Text94__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = "Total";
}
public void Text95__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = "Descripción";
}
public void Text96__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = "Codigo";
}
public void Text93__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = "IMPUESTOS ADICIONALES";
}
public void Text100__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = "Tipo Documento";
}
public void DataImpuestos_codigo__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = this.ToString(sender, this.Impuestos.codigo, true);
}
public void DataImpuestos_descripcion__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = this.ToString(sender, this.Impuestos.descripcion, true);
}
public void Text97__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = Text97.TextFormat.Format(CheckExcelValue(sender, this.Impuestos.porcadicional));
}
public void Text91__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = Text91.TextFormat.Format(CheckExcelValue(sender, this.Impuestos.adicional));
}
public void Text101__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
{
    e.Value = (string)(this.ToString(sender, this.Impuestos.codsii, true) + (" - " + (string)this.ToString(sender, this.Impuestos.nomdoc, true)));
}


public void GroupHeaderBand3__BeginRender(object sender, System.EventArgs e)
{

                    this.Text78_Sum.Init();
    this.Text78.TextValue = "";
                this.Text34_Sum.Init();
    this.Text34.TextValue = "";
                this.Text71_Sum.Init();
    this.Text71.TextValue = "";
                this.Text72_Sum.Init();
    this.Text72.TextValue = "";
                this.Text73_Sum.Init();
    this.Text73.TextValue = "";
                this.Text83_Sum.Init();
    this.Text83.TextValue = "";
        }
public void GroupHeaderBand2__BeginRender(object sender, System.EventArgs e)
{

                this.Text33_Sum.Init();
    this.Text33.TextValue = "";
                this.Text35_Sum.Init();
    this.Text35.TextValue = "";
                this.Text39_Sum.Init();
    this.Text39.TextValue = "";
                this.Text45_Sum.Init();
    this.Text45.TextValue = "";
                this.Text31_SumD.Init();
    this.Text31.TextValue = "";
                this.Text87_Sum.Init();
    this.Text87.TextValue = "";
        }
public void Datasp_venLibro_Venta__BeginRender(object sender, System.EventArgs e)
{

                this.Text49_Sum1.Init();
    this.Text49_Sum2.Init();
    this.Text49.TextValue = "";
                this.Text59_Sum1.Init();
    this.Text59_Sum2.Init();
    this.Text59.TextValue = "";
                this.Text60_Sum1.Init();
    this.Text60_Sum2.Init();
    this.Text60.TextValue = "";
                this.Text47_Sum1.Init();
    this.Text47_Sum2.Init();
    this.Text47.TextValue = "";
                this.Text89_Sum1.Init();
    this.Text89_Sum2.Init();
    this.Text89.TextValue = "";
        }
public void DataBand1__BeginRender(object sender, System.EventArgs e)
{

                this.Text85_Sum.Init();
    this.Text85.TextValue = "";
        }

public void GroupHeaderBand3__EndRender(object sender, System.EventArgs e)
{

        this.Text78.SetText(new StiGetValue( this.Text78_GetValue_End));

        this.Text83.SetText(new StiGetValue( this.Text83_GetValue_End));

        this.Text73.SetText(new StiGetValue( this.Text73_GetValue_End));

        this.Text72.SetText(new StiGetValue( this.Text72_GetValue_End));

        this.Text71.SetText(new StiGetValue( this.Text71_GetValue_End));

        this.Text34.SetText(new StiGetValue( this.Text34_GetValue_End));
        }
public void GroupHeaderBand2__EndRender(object sender, System.EventArgs e)
{

        this.Text33.SetText(new StiGetValue( this.Text33_GetValue_End));

        this.Text87.SetText(new StiGetValue( this.Text87_GetValue_End));

        this.Text31.SetText(new StiGetValue( this.Text31_GetValue_End));

        this.Text45.SetText(new StiGetValue( this.Text45_GetValue_End));

        this.Text39.SetText(new StiGetValue( this.Text39_GetValue_End));

        this.Text35.SetText(new StiGetValue( this.Text35_GetValue_End));
        }
public void Datasp_venLibro_Venta__EndRender(object sender, System.EventArgs e)
{

        this.Text49.SetText(new StiGetValue( this.Text49_GetValue_End));

        this.Text89.SetText(new StiGetValue( this.Text89_GetValue_End));

        this.Text47.SetText(new StiGetValue( this.Text47_GetValue_End));

        this.Text60.SetText(new StiGetValue( this.Text60_GetValue_End));

        this.Text59.SetText(new StiGetValue( this.Text59_GetValue_End));
        }
public void DataBand1__EndRender(object sender, System.EventArgs e)
{

        this.Text85.SetText(new StiGetValue( this.Text85_GetValue_End));
        }




public void GroupHeaderBand3__Rendering(object sender, System.EventArgs e)
{

            this.Text78_Sum.CalcItem(this.sp_venLibro_Venta.total);
                this.Text34_Sum.CalcItem(this.sp_venLibro_Venta.iva);
                this.Text71_Sum.CalcItem(this.sp_venLibro_Venta.neto);
                this.Text72_Sum.CalcItem(this.sp_venLibro_Venta.exento);
                this.Text73_Sum.CalcItem(this.sp_venLibro_Venta.descuentos);
                this.Text83_Sum.CalcItem(this.sp_venLibro_Venta.totimpadi);
        }
public void GroupHeaderBand2__Rendering(object sender, System.EventArgs e)
{

            this.Text33_Sum.CalcItem(this.sp_venLibro_Venta.exento);
                this.Text35_Sum.CalcItem(this.sp_venLibro_Venta.neto);
                this.Text39_Sum.CalcItem(this.sp_venLibro_Venta.iva);
                this.Text45_Sum.CalcItem(this.sp_venLibro_Venta.total);
                this.Text87_Sum.CalcItem(this.sp_venLibro_Venta.totimpadi);
        }
public void DataBand1__Rendering(object sender, System.EventArgs e)
{

            this.Text31_SumD.CalcItem(this.sp_venLibro_Venta.cantidaddoc);
                this.Text85_Sum.CalcItem(this.sp_venLibro_Venta.cantidaddoc);
        }
public void Datasp_venLibro_Venta__Rendering(object sender, System.EventArgs e)
{
    if (this.sp_venLibro_Venta.libro == "+") { this.Text49_Sum1.CalcItem(this.sp_venLibro_Venta.total); }
        if (this.sp_venLibro_Venta.libro == "-") { this.Text49_Sum2.CalcItem(this.sp_venLibro_Venta.total); }
        if (this.sp_venLibro_Venta.libro == "+") { this.Text59_Sum1.CalcItem(this.sp_venLibro_Venta.iva); }
        if (this.sp_venLibro_Venta.libro == "-") { this.Text59_Sum2.CalcItem(this.sp_venLibro_Venta.iva); }
        if (this.sp_venLibro_Venta.libro == "+") { this.Text60_Sum1.CalcItem(this.sp_venLibro_Venta.neto); }
        if (this.sp_venLibro_Venta.libro == "-") { this.Text60_Sum2.CalcItem(this.sp_venLibro_Venta.neto); }
        if (this.sp_venLibro_Venta.libro == "+") { this.Text47_Sum1.CalcItem(this.sp_venLibro_Venta.exento); }
        if (this.sp_venLibro_Venta.libro == "-") { this.Text47_Sum2.CalcItem(this.sp_venLibro_Venta.exento); }
        if (this.sp_venLibro_Venta.libro == "+") { this.Text89_Sum1.CalcItem(this.sp_venLibro_Venta.totimpadi); }
        if (this.sp_venLibro_Venta.libro == "-") { this.Text89_Sum2.CalcItem(this.sp_venLibro_Venta.totimpadi); }
        }










                                public void ReportWordsToEnd__EndRender(object sender, System.EventArgs e)
    {

        this.Text26.SetText(new StiGetValue( this.Text26_GetValue_End));

        this.Text12.SetText(new StiGetValue( this.Text12_GetValue_End));
        }
    
    };
    
    
}
