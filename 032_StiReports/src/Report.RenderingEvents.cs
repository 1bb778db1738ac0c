#region StiGlobalUsing
using System;
using System.Drawing.Printing;
using System.Windows.Forms;
using System.Windows.Forms.DataVisualization.Charting;
using System.Data.Common;
using System.Data.Odbc;
using System.Data.OleDb;
using Microsoft.Win32;
using Stimulsoft.Report;
using Stimulsoft.Report.Chart;
using Stimulsoft.Report.Components;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Dictionary;
using Stimulsoft.Report.Export;
using Stimulsoft.Report.Events;
using Stimulsoft.Report.Design;
using Stimulsoft.Report.Dashboard;
#if NETCORE
using Stimulsoft.System.Windows.Forms;
#endif
#endregion StiGlobalUsing

namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        public void DataBand1__Rendering(object sender, System.EventArgs e)
        {
            ((StiAggregateFunctionService)this.Text148_Sum).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text149_Sum).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text150_Sum1).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text150_Sum2).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text150_Sum3).CalcItem(this.sp_venMargenVentas.MARGEN);
            ((StiAggregateFunctionService)this.Text150_Sum4).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text151_Sum).CalcItem(this.sp_venMargenVentas.descuento);
            ((StiAggregateFunctionService)this.Text152_Sum).CalcItem(this.sp_venMargenVentas.cantidad);
            ((StiAggregateFunctionService)this.Text153_Sum).CalcItem(this.sp_venMargenVentas.pretot);
            ((StiAggregateFunctionService)this.Text154_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text154_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
        }
        public void GroupHeaderBand3__Rendering(object sender, System.EventArgs e)
        {
            ((StiAggregateFunctionService)this.Text122_Sum).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text124_Sum).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text138_Sum1).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text138_Sum2).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text138_Sum3).CalcItem(this.sp_venMargenVentas.MARGEN);
            ((StiAggregateFunctionService)this.Text138_Sum4).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text139_Sum).CalcItem(this.sp_venMargenVentas.descuento);
            ((StiAggregateFunctionService)this.Text140_Sum).CalcItem(this.sp_venMargenVentas.cantidad);
            ((StiAggregateFunctionService)this.Text141_Sum).CalcItem(this.sp_venMargenVentas.pretot);
            ((StiAggregateFunctionService)this.Text142_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text142_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
        }
        public void GroupHeaderBand2__Rendering(object sender, System.EventArgs e)
        {
            ((StiAggregateFunctionService)this.Text405_Sum).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text406_Sum).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text407_Sum).CalcItem(this.sp_venMargenVentas.descuento);
            ((StiAggregateFunctionService)this.Text408_Sum).CalcItem(this.sp_venMargenVentas.cantidad);
            ((StiAggregateFunctionService)this.Text409_Sum).CalcItem(this.sp_venMargenVentas.pretot);
            ((StiAggregateFunctionService)this.Text410_Sum).CalcItem(this.sp_venMargenVentas.MARGEN);
            ((StiAggregateFunctionService)this.Text412_Sum1).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text412_Sum2).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text412_Sum3).CalcItem(this.sp_venMargenVentas.MARGEN);
            ((StiAggregateFunctionService)this.Text412_Sum4).CalcItem(this.sp_venMargenVentas.precioventa);
        }
        public void DataBand2__Rendering(object sender, System.EventArgs e)
        {

            ((StiAggregateFunctionService)this.Text156_Sum).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text157_Sum).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text158_Sum1).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text158_Sum2).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text158_Sum3).CalcItem(this.sp_venMargenVentas.MARGEN);
            ((StiAggregateFunctionService)this.Text158_Sum4).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text159_Sum).CalcItem(this.sp_venMargenVentas.descuento);
            ((StiAggregateFunctionService)this.Text160_Sum).CalcItem(this.sp_venMargenVentas.cantidad);
            ((StiAggregateFunctionService)this.Text161_Sum).CalcItem(this.sp_venMargenVentas.pretot);
            ((StiAggregateFunctionService)this.Text162_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text162_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
        }
        public void GroupHeaderBand8__Rendering(object sender, System.EventArgs e)
        {
            ((StiAggregateFunctionService)this.Text271_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text271_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text271_Sum3).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text201_Sum).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text202_Sum).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text204_Sum).CalcItem(this.sp_venMargenVentas.descuento);
            ((StiAggregateFunctionService)this.Text205_Sum).CalcItem(this.sp_venMargenVentas.cantidad);
            ((StiAggregateFunctionService)this.Text206_Sum).CalcItem(this.sp_venMargenVentas.pretot);
            ((StiAggregateFunctionService)this.Text207_Sum).CalcItem(this.sp_venMargenVentas.MARGEN);
            ((StiAggregateFunctionService)this.Text211_Sum1).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text211_Sum2).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text211_Sum3).CalcItem(this.sp_venMargenVentas.MARGEN);
            ((StiAggregateFunctionService)this.Text211_Sum4).CalcItem(this.sp_venMargenVentas.precioventa);

        }
        public void GroupHeaderBand9__Rendering(object sender, System.EventArgs e)
        {
            ((StiAggregateFunctionService)this.Text176_Sum).CalcItem(this.sp_venMargenVentas.pretot);
            ((StiAggregateFunctionService)this.Text179_Sum).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text180_Sum).CalcItem(this.sp_venMargenVentas.MARGEN);
            ((StiAggregateFunctionService)this.Text181_Sum1).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text181_Sum2).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text181_Sum3).CalcItem(this.sp_venMargenVentas.MARGEN);
            ((StiAggregateFunctionService)this.Text181_Sum4).CalcItem(this.sp_venMargenVentas.precioventa);

            ((StiAggregateFunctionService)this.Text291_Sum).CalcItem(this.sp_venMargenVentas.cantidad);
            ((StiAggregateFunctionService)this.Text302_Sum).CalcItem(this.sp_venMargenVentas.descuento);
            ((StiAggregateFunctionService)this.Text312_Sum).CalcItem(this.sp_venMargenVentas.precioventa);

        }
        public void GroupHeaderBand4__Rendering(object sender, System.EventArgs e)
        {
            ((StiAggregateFunctionService)this.Text209_Sum).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text210_Sum).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text212_Sum).CalcItem(this.sp_venMargenVentas.descuento);
            ((StiAggregateFunctionService)this.Text213_Sum).CalcItem(this.sp_venMargenVentas.cantidad);
            ((StiAggregateFunctionService)this.Text214_Sum).CalcItem(this.sp_venMargenVentas.pretot);
            ((StiAggregateFunctionService)this.Text215_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text215_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text232_Sum1).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text232_Sum2).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text232_Sum3).CalcItem(this.sp_venMargenVentas.MARGEN);
            ((StiAggregateFunctionService)this.Text232_Sum4).CalcItem(this.sp_venMargenVentas.precioventa);

        }
        public void DataBand3__Rendering(object sender, System.EventArgs e)
        {
            ((StiAggregateFunctionService)this.Text218_Sum).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text219_Sum).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text221_Sum).CalcItem(this.sp_venMargenVentas.descuento);
            ((StiAggregateFunctionService)this.Text222_Sum).CalcItem(this.sp_venMargenVentas.cantidad);
            ((StiAggregateFunctionService)this.Text223_Sum).CalcItem(this.sp_venMargenVentas.pretot);
            ((StiAggregateFunctionService)this.Text224_Sum).CalcItem(this.sp_venMargenVentas.MARGEN);
            ((StiAggregateFunctionService)this.Text292_Sum1).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text292_Sum2).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text292_Sum3).CalcItem(this.sp_venMargenVentas.MARGEN);
            ((StiAggregateFunctionService)this.Text292_Sum4).CalcItem(this.sp_venMargenVentas.precioventa);

        }
        public void GroupHeaderBand12__Rendering(object sender, System.EventArgs e)
        {
            ((StiAggregateFunctionService)this.Text243_Sum).CalcItem(this.sp_venMargenVentas.cantidad);
            ((StiAggregateFunctionService)this.Text216_Sum).CalcItem(this.sp_venMargenVentas.cantidad);
            ((StiAggregateFunctionService)this.Text245_Sum).CalcItem(this.sp_venMargenVentas.descuento);
            ((StiAggregateFunctionService)this.Text246_Sum).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text247_Sum).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text248_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text248_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text244_Sum).CalcItem(this.sp_venMargenVentas.pretot);
            ((StiAggregateFunctionService)this.Text249_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text249_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text249_Sum3).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text237_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text237_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text237_Sum3).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text174_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text174_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text174_Sum3).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text51_Sum).CalcItem(this.sp_venMargenVentas.cantidad);

        }
        public void GroupHeaderBand11__Rendering(object sender, System.EventArgs e)
        {
            ((StiAggregateFunctionService)this.Text269_Sum).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text270_Sum).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text272_Sum).CalcItem(this.sp_venMargenVentas.descuento);
            ((StiAggregateFunctionService)this.Text273_Sum).CalcItem(this.sp_venMargenVentas.cantidad);
            ((StiAggregateFunctionService)this.Text274_Sum).CalcItem(this.sp_venMargenVentas.pretot);
            ((StiAggregateFunctionService)this.Text275_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text275_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text177_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text177_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text177_Sum3).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text175_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text175_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text175_Sum3).CalcItem(this.sp_venMargenVentas.totalcosto);

        }
        public void GroupHeaderBand10__Rendering(object sender, System.EventArgs e)
        {
            ((StiAggregateFunctionService)this.Text277_Sum).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text278_Sum).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text280_Sum).CalcItem(this.sp_venMargenVentas.descuento);
            ((StiAggregateFunctionService)this.Text281_Sum).CalcItem(this.sp_venMargenVentas.cantidad);
            ((StiAggregateFunctionService)this.Text282_Sum).CalcItem(this.sp_venMargenVentas.pretot);
            ((StiAggregateFunctionService)this.Text283_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text283_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text35_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text35_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text35_Sum3).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text288_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text288_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text288_Sum3).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text379_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);

        }
        public void GroupHeaderBand13__Rendering(object sender, System.EventArgs e)
        {
            ((StiAggregateFunctionService)this.Text293_Sum).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text294_Sum).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text297_Sum).CalcItem(this.sp_venMargenVentas.cantidad);
            ((StiAggregateFunctionService)this.Text299_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text299_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text296_Sum).CalcItem(this.sp_venMargenVentas.descuento);
            ((StiAggregateFunctionService)this.Text298_Sum).CalcItem(this.sp_venMargenVentas.pretot);
            ((StiAggregateFunctionService)this.Text295_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text295_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text295_Sum3).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text300_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text300_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text300_Sum3).CalcItem(this.sp_venMargenVentas.precioventa);

        }
        public void DataBand5__Rendering(object sender, System.EventArgs e)
        {
            ((StiAggregateFunctionService)this.Text304_Sum).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text305_Sum).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text307_Sum).CalcItem(this.sp_venMargenVentas.descuento);
            ((StiAggregateFunctionService)this.Text308_Sum).CalcItem(this.sp_venMargenVentas.cantidad);
            ((StiAggregateFunctionService)this.Text309_Sum).CalcItem(this.sp_venMargenVentas.pretot);
            ((StiAggregateFunctionService)this.Text310_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text310_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text311_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text311_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text311_Sum3).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text313_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text313_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text313_Sum3).CalcItem(this.sp_venMargenVentas.precioventa);

        }
        public void GroupHeaderBand17__Rendering(object sender, System.EventArgs e)
        {
            ((StiAggregateFunctionService)this.Text335_Sum).CalcItem(this.sp_venMargenVentas.cantidad);
            ((StiAggregateFunctionService)this.Text336_Sum).CalcItem(this.sp_venMargenVentas.descuento);
            ((StiAggregateFunctionService)this.Text337_Sum).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text338_Sum).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text339_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text339_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text340_Sum).CalcItem(this.sp_venMargenVentas.pretot);
            ((StiAggregateFunctionService)this.Text341_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text341_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text341_Sum3).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text342_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text342_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text342_Sum3).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text343_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text343_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text343_Sum3).CalcItem(this.sp_venMargenVentas.totalcosto);

        }
        public void GroupHeaderBand16__Rendering(object sender, System.EventArgs e)
        {
            ((StiAggregateFunctionService)this.Text363_Sum).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text364_Sum).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text365_Sum).CalcItem(this.sp_venMargenVentas.descuento);
            ((StiAggregateFunctionService)this.Text366_Sum).CalcItem(this.sp_venMargenVentas.cantidad);
            ((StiAggregateFunctionService)this.Text367_Sum).CalcItem(this.sp_venMargenVentas.pretot);
            ((StiAggregateFunctionService)this.Text368_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text368_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text369_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text369_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text369_Sum3).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text370_Sum1).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)this.Text370_Sum2).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)this.Text370_Sum3).CalcItem(this.sp_venMargenVentas.totalcosto);

        }
    }
}
