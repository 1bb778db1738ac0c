/*
 * Scopes running totals to the bands they belong to by handling band render events. Each
 * BeginRender handler calls Init on the aggregate objects tied to a band's text components and
 * blanks those components' TextValue, so nothing carries over from the previous group or row set.
 * The Rendering handlers feed fields of the current sp_venEstadistica_Analisis row into
 * aggregates, sending amounts to a Sum1 or a Sum2 accumulator depending on the libro field. Each
 * EndRender handler then gives the band's text components StiGetValue delegates bound to their
 * *_GetValue_End methods, so their text is produced by those methods rather than fixed at this
 * point. The order Init, then CalcItem per row, then SetText keeps each total limited to one band
 * instance.
 */
using System;
using Stimulsoft.Controls;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;
 
namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Runs when a GroupHeaderBand1 instance starts. It resets both accumulators of Text52,
        /// Text61, Text152 and Text153 so that a new group's sums start from nothing. Without these
        /// Init calls, one group's amounts would be added into the next group's totals.
        /// </summary>
        public void GroupHeaderBand1__BeginRender(object sender, System.EventArgs e)
        {
            Text52_Sum1.Init();
            // Blanking TextValue after each reset means no text from the previous group is left on
            // the component before GroupHeaderBand1__EndRender binds it again.
            Text52.TextValue = "";
            Text52_Sum2.Init();
            Text52.TextValue = "";
            Text61_Sum1.Init();
            Text61.TextValue = "";
            Text61_Sum2.Init();
            Text61.TextValue = "";
            Text152_Sum1.Init();
            Text152.TextValue = "";
            Text152_Sum2.Init();
            Text152.TextValue = "";
            Text153_Sum1.Init();
            Text153.TextValue = "";
            Text153_Sum2.Init();
            Text153.TextValue = "";

        }

        /// <summary>
        /// Runs when DataBand1 starts. It resets the Sum1/Sum2 pairs of Text54, Text66, Text154 and
        /// Text161 and clears their text, in the same pattern as the group header handlers.
        /// DataBand1__EndRender later rebinds the same four components.
        /// </summary>
        public void DataBand1__BeginRender(object sender, System.EventArgs e)
        {
            Text54_Sum1.Init();
            Text54.TextValue = "";
            Text54_Sum2.Init();
            Text54.TextValue = "";
            Text66_Sum1.Init();
            Text66.TextValue = "";
            Text66_Sum2.Init();
            Text66.TextValue = "";
            Text154_Sum1.Init();
            Text154.TextValue = "";
            Text154_Sum2.Init();
            Text154.TextValue = "";
            Text161_Sum1.Init();
            Text161.TextValue = "";
            Text161_Sum2.Init();
            Text161.TextValue = "";

        }

        /// <summary>
        /// Runs when a GroupHeaderBand10 instance starts. Besides four Sum1/Sum2 pairs, it resets a
        /// distinct-count aggregate on Text145 and a max-string aggregate on Text90, so each group
        /// gets its own count and maximum. GroupHeaderBand10__EndRender rebinds all six components.
        /// </summary>
        public void GroupHeaderBand10__BeginRender(object sender, System.EventArgs e)
        {
            Text156_Sum1.Init();
            Text156.TextValue = "";
            Text156_Sum2.Init();
            Text156.TextValue = "";
            Text144_Sum1.Init();
            Text144.TextValue = "";
            Text144_Sum2.Init();
            Text144.TextValue = "";
            // This aggregate is a distinct count rather than a sum. Resetting it per group means a
            // value already counted in one group is counted again if it shows up in the next.
            Text145_CountDistinct.Init();
            Text145.TextValue = "";
            Text90_MaxStr.Init();
            Text90.TextValue = "";
            Text139_Sum1.Init();
            Text139.TextValue = "";
            Text139_Sum2.Init();
            Text139.TextValue = "";
            Text146_Sum1.Init();
            Text146.TextValue = "";
            Text146_Sum2.Init();
            Text146.TextValue = "";

        }

        /// <summary>
        /// Runs when a GroupHeaderBand9 instance starts. It resets and blanks the Sum1/Sum2 pairs
        /// of Text158, Text170, Text173 and Text176, which GroupHeaderBand9__EndRender rebinds.
        /// </summary>
        public void GroupHeaderBand9__BeginRender(object sender, System.EventArgs e)
        {
            Text158_Sum1.Init();
            Text158.TextValue = "";
            Text158_Sum2.Init();
            Text158.TextValue = "";
            Text170_Sum1.Init();
            Text170.TextValue = "";
            Text170_Sum2.Init();
            Text170.TextValue = "";
            Text173_Sum1.Init();
            Text173.TextValue = "";
            Text173_Sum2.Init();
            Text173.TextValue = "";
            Text176_Sum1.Init();
            Text176.TextValue = "";
            Text176_Sum2.Init();
            Text176.TextValue = "";

        }

        /// <summary>
        /// Runs when a GroupHeaderBand8 instance starts. It resets and blanks the Sum1/Sum2 pairs
        /// of Text160, Text171, Text174 and Text177, which GroupHeaderBand8__EndRender rebinds.
        /// </summary>
        public void GroupHeaderBand8__BeginRender(object sender, System.EventArgs e)
        {
            Text160_Sum1.Init();
            Text160.TextValue = "";
            Text160_Sum2.Init();
            Text160.TextValue = "";
            Text171_Sum1.Init();
            Text171.TextValue = "";
            Text171_Sum2.Init();
            Text171.TextValue = "";
            Text174_Sum1.Init();
            Text174.TextValue = "";
            Text174_Sum2.Init();
            Text174.TextValue = "";
            Text177_Sum1.Init();
            Text177.TextValue = "";
            Text177_Sum2.Init();
            Text177.TextValue = "";

        }

        /// <summary>
        /// Runs when DataBand4 starts. It resets and blanks the Sum1/Sum2 pairs of Text164,
        /// Text172, Text175 and Text178, which DataBand4__EndRender rebinds.
        /// </summary>
        public void DataBand4__BeginRender(object sender, System.EventArgs e)
        {
            Text164_Sum1.Init();
            Text164.TextValue = "";
            Text164_Sum2.Init();
            Text164.TextValue = "";
            Text172_Sum1.Init();
            Text172.TextValue = "";
            Text172_Sum2.Init();
            Text172.TextValue = "";
            Text175_Sum1.Init();
            Text175.TextValue = "";
            Text175_Sum2.Init();
            Text175.TextValue = "";
            Text178_Sum1.Init();
            Text178.TextValue = "";
            Text178_Sum2.Init();
            Text178.TextValue = "";

        }

        /// <summary>
        /// Runs when a GroupHeaderBand4 instance starts. It resets five Sum1/Sum2 pairs (Text115,
        /// Text48, Text55, Text111, Text112) and clears their text, which
        /// GroupHeaderBand4__EndRender rebinds.
        /// </summary>
        public void GroupHeaderBand4__BeginRender(object sender, System.EventArgs e)
        {
            Text115_Sum1.Init();
            Text115.TextValue = "";
            Text115_Sum2.Init();
            Text115.TextValue = "";
            Text48_Sum1.Init();
            Text48.TextValue = "";
            Text48_Sum2.Init();
            Text48.TextValue = "";
            Text55_Sum1.Init();
            Text55.TextValue = "";
            Text55_Sum2.Init();
            Text55.TextValue = "";
            Text111_Sum1.Init();
            Text111.TextValue = "";
            Text111_Sum2.Init();
            Text111.TextValue = "";
            Text112_Sum1.Init();
            Text112.TextValue = "";
            Text112_Sum2.Init();
            Text112.TextValue = "";

        }

        /// <summary>
        /// Runs when a GroupHeaderBand3 instance starts. It resets five Sum1/Sum2 pairs (Text117,
        /// Text56, Text57, Text113, Text125) and clears their text, which
        /// GroupHeaderBand3__EndRender rebinds.
        /// </summary>
        public void GroupHeaderBand3__BeginRender(object sender, System.EventArgs e)
        {
            Text117_Sum1.Init();
            Text117.TextValue = "";
            Text117_Sum2.Init();
            Text117.TextValue = "";
            Text56_Sum1.Init();
            Text56.TextValue = "";
            Text56_Sum2.Init();
            Text56.TextValue = "";
            Text57_Sum1.Init();
            Text57.TextValue = "";
            Text57_Sum2.Init();
            Text57.TextValue = "";
            Text113_Sum1.Init();
            Text113.TextValue = "";
            Text113_Sum2.Init();
            Text113.TextValue = "";
            Text125_Sum1.Init();
            Text125.TextValue = "";
            Text125_Sum2.Init();
            Text125.TextValue = "";

        }

        /// <summary>
        /// Runs when DataBand3 starts. It resets five Sum1/Sum2 pairs (Text105, Text59, Text60,
        /// Text129, Text130) and clears their text, which DataBand3__EndRender rebinds.
        /// </summary>
        public void DataBand3__BeginRender(object sender, System.EventArgs e)
        {
            Text105_Sum1.Init();
            Text105.TextValue = "";
            Text105_Sum2.Init();
            Text105.TextValue = "";
            Text59_Sum1.Init();
            Text59.TextValue = "";
            Text59_Sum2.Init();
            Text59.TextValue = "";
            Text60_Sum1.Init();
            Text60.TextValue = "";
            Text60_Sum2.Init();
            Text60.TextValue = "";
            Text129_Sum1.Init();
            Text129.TextValue = "";
            Text129_Sum2.Init();
            Text129.TextValue = "";
            Text130_Sum1.Init();
            Text130.TextValue = "";
            Text130_Sum2.Init();
            Text130.TextValue = "";

        }

        /// <summary>
        /// Runs after GroupHeaderBand11 has rendered. Each SetText call hands a component a
        /// StiGetValue delegate bound to its *_GetValue_End method, so the component's text comes
        /// from calling that method. The aggregates of Text85, Text166, Text167 and Text62 are fed
        /// in GroupHeaderBand11__Rendering, and those of Text82 and Text83 in DataBand2__Rendering.
        /// </summary>
        public void GroupHeaderBand11__EndRender(object sender, System.EventArgs e)
        {
            Text85.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text85_GetValue_End));
            Text167.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text167_GetValue_End));
            Text166.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text166_GetValue_End));
            Text62.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text62_GetValue_End));
            Text82.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text82_GetValue_End));
            Text83.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text83_GetValue_End));


        }

        /// <summary>
        /// Runs after DataBand2 has rendered. It binds the four components whose accumulators
        /// DataBand2__Rendering fills (Text89, Text168, Text169, Text107) to their end-value
        /// methods.
        /// </summary>
        public void DataBand2__EndRender(object sender, System.EventArgs e)
        {
            Text89.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text89_GetValue_End));
            Text169.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text169_GetValue_End));
            Text168.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text168_GetValue_End));
            Text107.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text107_GetValue_End));

        }

        /// <summary>
        /// Runs after GroupHeaderBand2 has rendered and binds six components to their
        /// *_GetValue_End methods in the same way as the other EndRender handlers.
        /// </summary>
        public void GroupHeaderBand2__EndRender(object sender, System.EventArgs e)
        {
            Text50.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text50_GetValue_End));
            Text151.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text151_GetValue_End));
            Text150.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text150_GetValue_End));
            Text68.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text68_GetValue_End));
            Text19.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text19_GetValue_End));
            Text20.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text20_GetValue_End));


        }

        /// <summary>
        /// Runs after GroupHeaderBand1 has rendered. It binds the four components whose
        /// accumulators GroupHeaderBand1__BeginRender reset, so the bound text reflects only the
        /// current group.
        /// </summary>
        public void GroupHeaderBand1__EndRender(object sender, System.EventArgs e)
        {
            Text52.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text52_GetValue_End));
            Text153.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text153_GetValue_End));
            Text152.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text152_GetValue_End));
            Text61.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text61_GetValue_End));

        }

        /// <summary>
        /// Runs after DataBand1 has rendered. It binds the four components reset in
        /// DataBand1__BeginRender to their end-value methods.
        /// </summary>
        public void DataBand1__EndRender(object sender, System.EventArgs e)
        {
            Text54.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text54_GetValue_End));
            Text161.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text161_GetValue_End));
            Text154.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text154_GetValue_End));
            Text66.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text66_GetValue_End));

        }

        /// <summary>
        /// Runs after GroupHeaderBand10 has rendered. It binds all six components reset in
        /// GroupHeaderBand10__BeginRender, including the distinct-count Text145 and the max-string
        /// Text90.
        /// </summary>
        public void GroupHeaderBand10__EndRender(object sender, System.EventArgs e)
        {
            Text156.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text156_GetValue_End));
            Text146.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text146_GetValue_End));
            Text139.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text139_GetValue_End));
            Text90.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text90_GetValue_End));
            Text145.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text145_GetValue_End));
            Text144.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text144_GetValue_End));


        }

        /// <summary>
        /// Runs after GroupHeaderBand9 has rendered and binds the four components reset in
        /// GroupHeaderBand9__BeginRender.
        /// </summary>
        public void GroupHeaderBand9__EndRender(object sender, System.EventArgs e)
        {
            Text158.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text158_GetValue_End));
            Text176.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text176_GetValue_End));
            Text173.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text173_GetValue_End));
            Text170.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text170_GetValue_End));


        }

        /// <summary>
        /// Runs after GroupHeaderBand8 has rendered and binds the four components reset in
        /// GroupHeaderBand8__BeginRender.
        /// </summary>
        public void GroupHeaderBand8__EndRender(object sender, System.EventArgs e)
        {
            Text160.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text160_GetValue_End));
            Text177.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text177_GetValue_End));
            Text174.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text174_GetValue_End));
            Text171.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text171_GetValue_End));


        }

        /// <summary>
        /// Runs after DataBand4 has rendered and binds the four components reset in
        /// DataBand4__BeginRender.
        /// </summary>
        public void DataBand4__EndRender(object sender, System.EventArgs e)
        {
            Text164.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text164_GetValue_End));
            Text178.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text178_GetValue_End));
            Text175.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text175_GetValue_End));
            Text172.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text172_GetValue_End));


        }

        /// <summary>
        /// Runs after GroupHeaderBand4 has rendered and binds the five components reset in
        /// GroupHeaderBand4__BeginRender.
        /// </summary>
        public void GroupHeaderBand4__EndRender(object sender, System.EventArgs e)
        {
            Text115.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text115_GetValue_End));
            Text112.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text112_GetValue_End));
            Text111.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text111_GetValue_End));
            Text55.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text55_GetValue_End));
            Text48.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text48_GetValue_End));


        }

        /// <summary>
        /// Runs after GroupHeaderBand3 has rendered and binds the five components reset in
        /// GroupHeaderBand3__BeginRender.
        /// </summary>
        public void GroupHeaderBand3__EndRender(object sender, System.EventArgs e)
        {
            Text117.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text117_GetValue_End));
            Text125.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text125_GetValue_End));
            Text113.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text113_GetValue_End));
            Text57.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text57_GetValue_End));
            Text56.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text56_GetValue_End));


        }

        /// <summary>
        /// Runs after DataBand3 has rendered and binds the five components reset in
        /// DataBand3__BeginRender.
        /// </summary>
        public void DataBand3__EndRender(object sender, System.EventArgs e)
        {
            Text105.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text105_GetValue_End));
            Text130.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text130_GetValue_End));
            Text129.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text129_GetValue_End));
            Text60.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text60_GetValue_End));
            Text59.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text59_GetValue_End));


        }

        /// <summary>
        /// Runs for each rendering of GroupHeaderBand11 and adds the current row's values into the
        /// accumulators behind Text85, Text62, Text166 and Text167. Only the row that is current at
        /// that moment contributes.
        /// </summary>
        public void GroupHeaderBand11__Rendering(object sender, System.EventArgs e)
        {
            // Rows with libro "+" go to Sum1 and rows with "-" go to Sum2. The two ifs can never
            // both apply, and any other value, including null, adds to neither. For example, rows
            // (+, 100), (-, 30) and (x, 50) leave Text85_Sum1 at 100 and Text85_Sum2 at 30, and
            // the 50 is dropped.
            if(sp_venEstadistica_Analisis.libro == "+")
                Text85_Sum1.CalcItem(sp_venEstadistica_Analisis.pretot); 
            if(sp_venEstadistica_Analisis.libro == "-")
                Text85_Sum2.CalcItem(sp_venEstadistica_Analisis.pretot); 
            // Fed on every call regardless of libro, so the maximum abruni string is taken across
            // both signs.
            Text62_MaxStr.CalcItem(sp_venEstadistica_Analisis.abruni); 
            if(sp_venEstadistica_Analisis.libro == "+")
                Text166_Sum1.CalcItem(sp_venEstadistica_Analisis.descuentoglobal); 
            if(sp_venEstadistica_Analisis.libro == "-")
                Text166_Sum2.CalcItem(sp_venEstadistica_Analisis.descuentoglobal); 
            // The same sign routing is applied to three different fields: pretot for Text85,
            // descuentoglobal for Text166 and pretotDescGlobal for Text167.
            if(sp_venEstadistica_Analisis.libro == "+")
                Text167_Sum1.CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal); 
            if(sp_venEstadistica_Analisis.libro == "-")
                Text167_Sum2.CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal); 

        }

        /// <summary>
        /// Runs for each DataBand2 row and feeds the accumulators that GroupHeaderBand11__EndRender
        /// and DataBand2__EndRender later bind. Rows are split by libro in the same way as in
        /// GroupHeaderBand11__Rendering.
        /// </summary>
        public void DataBand2__Rendering(object sender, System.EventArgs e)
        {
            // Text83 and Text107 both take cantidad with identical routing, so their Sum1 and Sum2
            // receive the same rows.
            if(sp_venEstadistica_Analisis.libro == "+")
                Text83_Sum1.CalcItem(sp_venEstadistica_Analisis.cantidad); 
            if(sp_venEstadistica_Analisis.libro == "-")
                Text83_Sum2.CalcItem(sp_venEstadistica_Analisis.cantidad); 
            // Counted on every row regardless of libro. For example, numinv values 7, 7 and 9 give
            // a distinct count of 2.
            Text82_CountDistinct.CalcItem(sp_venEstadistica_Analisis.numinv); 
            if(sp_venEstadistica_Analisis.libro == "+")
                Text89_Sum1.CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal); 
            if(sp_venEstadistica_Analisis.libro == "-")
                Text89_Sum2.CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal); 
            if(sp_venEstadistica_Analisis.libro == "+")
                Text107_Sum1.CalcItem(sp_venEstadistica_Analisis.cantidad); 
            if(sp_venEstadistica_Analisis.libro == "-")
                Text107_Sum2.CalcItem(sp_venEstadistica_Analisis.cantidad); 
            // Text168, Text169 and Text89 take pretot, descuentoglobal and pretotDescGlobal, the
            // same fields that GroupHeaderBand11__Rendering gives Text85, Text166 and Text167, but
            // here they are fed once per DataBand2 row.
            if(sp_venEstadistica_Analisis.libro == "+")
                Text168_Sum1.CalcItem(sp_venEstadistica_Analisis.pretot); 
            if(sp_venEstadistica_Analisis.libro == "-")
                Text168_Sum2.CalcItem(sp_venEstadistica_Analisis.pretot); 
            if(sp_venEstadistica_Analisis.libro == "+")
                Text169_Sum1.CalcItem(sp_venEstadistica_Analisis.descuentoglobal); 
            if(sp_venEstadistica_Analisis.libro == "-")
                Text169_Sum2.CalcItem(sp_venEstadistica_Analisis.descuentoglobal); 

        }

    }
}
