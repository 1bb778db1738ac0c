#region StiGenerator Version 14.1.0.1

#pragma warning disable 168
#pragma warning disable 219
#pragma warning disable 114
#pragma warning disable 108
#pragma warning disable 472
#pragma warning disable 1634, 1591

namespace Reports
{
    using System;
    using System.Collections.Generic;
    using System.Drawing;
    using Stimulsoft;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Dictionary;
    using Stimulsoft.Report.Components;
    using Stimulsoft.Report.CrossTab;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Base;
    using System.ComponentModel;
    using Stimulsoft.Report.Engine;
    
    /// <summary>
    /// Summary description for SimpleList.
    /// </summary>
    public partial class SimpleList : Stimulsoft.Report.StiReport
    {
        public void InitializeComponent3() {
            this.Tablesp_venDetalle_Cell11 = new Stimulsoft.Report.Components.Table.StiTableCell();
            this.Tablesp_venDetalle_Cell12 = new Stimulsoft.Report.Components.Table.StiTableCell();
            this.Tablesp_venDetalle_Cell13 = new Stimulsoft.Report.Components.Table.StiTableCell();
            this.Tablesp_venDetalle_Cell14 = new Stimulsoft.Report.Components.Table.StiTableCell();
            this.RectánguloRedondeado2 = new Stimulsoft.Report.Components.StiRoundedRectanglePrimitive();
            this.RectanglePrimitive1 = new Stimulsoft.Report.Components.StiRectanglePrimitive();
            this.Box1 = new Stimulsoft.Report.Components.StiRoundedRectanglePrimitive();
            this.RoundedRectanglePrimitive1 = new Stimulsoft.Report.Components.StiRoundedRectanglePrimitive();
            this.VerticalLinePrimitive2 = new Stimulsoft.Report.Components.StiVerticalLinePrimitive();
            this.VerticalLinePrimitive3 = new Stimulsoft.Report.Components.StiVerticalLinePrimitive();
            this.VerticalLinePrimitive4 = new Stimulsoft.Report.Components.StiVerticalLinePrimitive();
            this.Box2 = new Stimulsoft.Report.Components.StiRoundedRectanglePrimitive();
            this.VerticalLinePrimitive1 = new Stimulsoft.Report.Components.StiVerticalLinePrimitive();
            this.VerticalLinePrimitive5 = new Stimulsoft.Report.Components.StiVerticalLinePrimitive();
            this.VerticalLinePrimitive6 = new Stimulsoft.Report.Components.StiVerticalLinePrimitive();
            this.VerticalLinePrimitive7 = new Stimulsoft.Report.Components.StiVerticalLinePrimitive();
            this.VerticalLinePrimitive8 = new Stimulsoft.Report.Components.StiVerticalLinePrimitive();
            this.VerticalLinePrimitive9 = new Stimulsoft.Report.Components.StiVerticalLinePrimitive();
            this.Page1_Watermark = new Stimulsoft.Report.Components.StiWatermark();
            this.Report_PrinterSettings = new Stimulsoft.Report.Print.StiPrinterSettings();
            this.StyleTitle1 = new Stimulsoft.Report.StiStyle();
            this.StyleTitle2 = new Stimulsoft.Report.StiStyle();
            this.StyleHeader1 = new Stimulsoft.Report.StiStyle();
            this.StyleHeader2 = new Stimulsoft.Report.StiStyle();
            this.StyleHeader3 = new Stimulsoft.Report.StiStyle();
            this.StyleHeader4 = new Stimulsoft.Report.StiStyle();
            this.StyleData1 = new Stimulsoft.Report.StiStyle();
            this.StyleData2 = new Stimulsoft.Report.StiStyle();
            this.StyleData3 = new Stimulsoft.Report.StiStyle();
            this.StyleFooter1 = new Stimulsoft.Report.StiStyle();
            this.StyleFooter2 = new Stimulsoft.Report.StiStyle();
            this.StyleCrossTab = new Stimulsoft.Report.StiCrossTabStyle();
            // 
            // Tablesp_venDetalle_Cell10
            // 
            this.Tablesp_venDetalle_Cell10.ID = 9;
            this.Tablesp_venDetalle_Cell10.JoinCells = new int[0];
            this.Tablesp_venDetalle_Cell10.Name = "Tablesp_venDetalle_Cell10";
            this.Tablesp_venDetalle_Cell10.Restrictions = ((Stimulsoft.Report.Components.StiRestrictions)(((Stimulsoft.Report.Components.StiRestrictions.AllowMove | Stimulsoft.Report.Components.StiRestrictions.AllowSelect) 
            | Stimulsoft.Report.Components.StiRestrictions.AllowChange)));
            this.Tablesp_venDetalle_Cell10.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Tablesp_venDetalle_Cell10__GetValue);
            this.Tablesp_venDetalle_Cell10.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((int)(((byte)(105)))), ((int)(((byte)(105)))), ((int)(((byte)(105))))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(105)))), ((int)(((byte)(105)))), ((int)(((byte)(105)))))), false);
            this.Tablesp_venDetalle_Cell10.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Tablesp_venDetalle_Cell10.Font = new System.Drawing.Font("Arial", 9F);
            this.Tablesp_venDetalle_Cell10.Guid = null;
            this.Tablesp_venDetalle_Cell10.Indicator = null;
            this.Tablesp_venDetalle_Cell10.Interaction = null;
            this.Tablesp_venDetalle_Cell10.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            this.Tablesp_venDetalle_Cell10.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.Tablesp_venDetalle_Cell10.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Tablesp_venDetalle_Cell11
            // 
            this.Tablesp_venDetalle_Cell11.CanShrink = true;
            this.Tablesp_venDetalle_Cell11.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.2, 0.8, 1, 0.4);
            this.Tablesp_venDetalle_Cell11.GrowToHeight = true;
            this.Tablesp_venDetalle_Cell11.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.Tablesp_venDetalle_Cell11.ID = 10;
            this.Tablesp_venDetalle_Cell11.JoinCells = new int[0];
            this.Tablesp_venDetalle_Cell11.Name = "Tablesp_venDetalle_Cell11";
            this.Tablesp_venDetalle_Cell11.Restrictions = ((Stimulsoft.Report.Components.StiRestrictions)(((Stimulsoft.Report.Components.StiRestrictions.AllowMove | Stimulsoft.Report.Components.StiRestrictions.AllowSelect) 
            | Stimulsoft.Report.Components.StiRestrictions.AllowChange)));
            this.Tablesp_venDetalle_Cell11.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Tablesp_venDetalle_Cell11__GetValue);
            this.Tablesp_venDetalle_Cell11.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((int)(((byte)(105)))), ((int)(((byte)(105)))), ((int)(((byte)(105))))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(105)))), ((int)(((byte)(105)))), ((int)(((byte)(105)))))), false);
            this.Tablesp_venDetalle_Cell11.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Tablesp_venDetalle_Cell11.Font = new System.Drawing.Font("Arial", 9F);
            this.Tablesp_venDetalle_Cell11.Guid = null;
            this.Tablesp_venDetalle_Cell11.Indicator = null;
            this.Tablesp_venDetalle_Cell11.Interaction = null;
            this.Tablesp_venDetalle_Cell11.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            this.Tablesp_venDetalle_Cell11.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.Tablesp_venDetalle_Cell11.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Tablesp_venDetalle_Cell12
            // 
            this.Tablesp_venDetalle_Cell12.CanShrink = true;
            this.Tablesp_venDetalle_Cell12.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10.2, 0.8, 2.6, 0.4);
            this.Tablesp_venDetalle_Cell12.GrowToHeight = true;
            this.Tablesp_venDetalle_Cell12.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.Tablesp_venDetalle_Cell12.ID = 11;
            this.Tablesp_venDetalle_Cell12.JoinCells = new int[0];
            this.Tablesp_venDetalle_Cell12.Name = "Tablesp_venDetalle_Cell12";
            this.Tablesp_venDetalle_Cell12.Restrictions = ((Stimulsoft.Report.Components.StiRestrictions)(((Stimulsoft.Report.Components.StiRestrictions.AllowMove | Stimulsoft.Report.Components.StiRestrictions.AllowSelect) 
            | Stimulsoft.Report.Components.StiRestrictions.AllowChange)));
            this.Tablesp_venDetalle_Cell12.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Tablesp_venDetalle_Cell12__GetValue);
            this.Tablesp_venDetalle_Cell12.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((int)(((byte)(105)))), ((int)(((byte)(105)))), ((int)(((byte)(105))))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(105)))), ((int)(((byte)(105)))), ((int)(((byte)(105)))))), false);
            this.Tablesp_venDetalle_Cell12.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Tablesp_venDetalle_Cell12.Font = new System.Drawing.Font("Arial", 9F);
            this.Tablesp_venDetalle_Cell12.Guid = null;
            this.Tablesp_venDetalle_Cell12.Indicator = null;
            this.Tablesp_venDetalle_Cell12.Interaction = null;
            this.Tablesp_venDetalle_Cell12.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            this.Tablesp_venDetalle_Cell12.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.Tablesp_venDetalle_Cell12.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Tablesp_venDetalle_Cell13
            // 
            this.Tablesp_venDetalle_Cell13.CanShrink = true;
            this.Tablesp_venDetalle_Cell13.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.8, 0.8, 2.8, 0.4);
            this.Tablesp_venDetalle_Cell13.GrowToHeight = true;
            this.Tablesp_venDetalle_Cell13.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.Tablesp_venDetalle_Cell13.ID = 12;
            this.Tablesp_venDetalle_Cell13.JoinCells = new int[0];
            this.Tablesp_venDetalle_Cell13.Name = "Tablesp_venDetalle_Cell13";
            this.Tablesp_venDetalle_Cell13.Restrictions = ((Stimulsoft.Report.Components.StiRestrictions)(((Stimulsoft.Report.Components.StiRestrictions.AllowMove | Stimulsoft.Report.Components.StiRestrictions.AllowSelect) 
            | Stimulsoft.Report.Components.StiRestrictions.AllowChange)));
            this.Tablesp_venDetalle_Cell13.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Tablesp_venDetalle_Cell13__GetValue);
            this.Tablesp_venDetalle_Cell13.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((int)(((byte)(105)))), ((int)(((byte)(105)))), ((int)(((byte)(105))))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(105)))), ((int)(((byte)(105)))), ((int)(((byte)(105)))))), false);
            this.Tablesp_venDetalle_Cell13.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Tablesp_venDetalle_Cell13.Font = new System.Drawing.Font("Arial", 9F);
            this.Tablesp_venDetalle_Cell13.Guid = null;
            this.Tablesp_venDetalle_Cell13.Indicator = null;
            this.Tablesp_venDetalle_Cell13.Interaction = null;
            this.Tablesp_venDetalle_Cell13.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            this.Tablesp_venDetalle_Cell13.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.Tablesp_venDetalle_Cell13.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Tablesp_venDetalle_Cell14
            // 
            this.Tablesp_venDetalle_Cell14.CanShrink = true;
            this.Tablesp_venDetalle_Cell14.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.6, 0.8, 3.2, 0.4);
            this.Tablesp_venDetalle_Cell14.GrowToHeight = true;
            this.Tablesp_venDetalle_Cell14.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.Tablesp_venDetalle_Cell14.ID = 13;
            this.Tablesp_venDetalle_Cell14.JoinCells = new int[0];
            this.Tablesp_venDetalle_Cell14.Name = "Tablesp_venDetalle_Cell14";
            this.Tablesp_venDetalle_Cell14.Restrictions = ((Stimulsoft.Report.Components.StiRestrictions)(((Stimulsoft.Report.Components.StiRestrictions.AllowMove | Stimulsoft.Report.Components.StiRestrictions.AllowSelect) 
            | Stimulsoft.Report.Components.StiRestrictions.AllowChange)));
            this.Tablesp_venDetalle_Cell14.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Tablesp_venDetalle_Cell14__GetValue);
            this.Tablesp_venDetalle_Cell14.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((int)(((byte)(105)))), ((int)(((byte)(105)))), ((int)(((byte)(105))))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(105)))), ((int)(((byte)(105)))), ((int)(((byte)(105)))))), false);
            this.Tablesp_venDetalle_Cell14.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Tablesp_venDetalle_Cell14.Font = new System.Drawing.Font("Arial", 9F);
            this.Tablesp_venDetalle_Cell14.Guid = null;
            this.Tablesp_venDetalle_Cell14.Indicator = null;
            this.Tablesp_venDetalle_Cell14.Interaction = null;
            this.Tablesp_venDetalle_Cell14.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            this.Tablesp_venDetalle_Cell14.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.Tablesp_venDetalle_Cell14.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            this.Tablesp_venDetalle_Cell14.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Tablesp_venDetalle
            // 
			this.Tablesp_venDetalle.Guid = null;
            this.Tablesp_venDetalle.Interaction = null;
            this.Tablesp_venDetalle.MasterComponent = null;
			// 
            // RectánguloRedondeado2
            // 
            this.RectánguloRedondeado2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.72, 15.8, 6.11, 3.02);
            this.RectánguloRedondeado2.Color = System.Drawing.Color.Gray;
            this.RectánguloRedondeado2.Guid = "7890621ecc0349ff9c0ec0e32da5b13d";
            this.RectánguloRedondeado2.Name = "RectánguloRedondeado2";
            this.RectánguloRedondeado2.Round = 0.2790179F;
            this.RectánguloRedondeado2.Interaction = null;
            // 
            // RectanglePrimitive1
            // 
            this.RectanglePrimitive1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.8, 0.6, 7.03, 2.46);
            this.RectanglePrimitive1.Color = System.Drawing.Color.Red;
            this.RectanglePrimitive1.Guid = "058027a5e68d4baf9d466c6e450b5b55";
            this.RectanglePrimitive1.Name = "RectanglePrimitive1";
            this.RectanglePrimitive1.Size = 2F;
            this.RectanglePrimitive1.Interaction = null;
            // 
            // Box1
            // 
            this.Box1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 4.2, 18.8, 3);
            this.Box1.Color = System.Drawing.Color.Gray;
            this.Box1.Guid = "d003f9a55d694de598dde0369367bba6";
            this.Box1.Name = "Box1";
            this.Box1.Round = 0.2483444F;
            this.Box1.Size = 0F;
            this.Box1.Interaction = null;
            // 
            // RoundedRectanglePrimitive1
            // 
            this.RoundedRectanglePrimitive1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 15.8, 12.4, 3);
            this.RoundedRectanglePrimitive1.Color = System.Drawing.Color.Gray;
            this.RoundedRectanglePrimitive1.Guid = "5db5174b0736490e8d5725c4c729028e";
            this.RoundedRectanglePrimitive1.Name = "RoundedRectanglePrimitive1";
            this.RoundedRectanglePrimitive1.Round = 0.1076555F;
            this.RoundedRectanglePrimitive1.Size = 0F;
            this.RoundedRectanglePrimitive1.Interaction = null;
            // 
            // VerticalLinePrimitive2
            // 
            this.VerticalLinePrimitive2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7, 15.8, 0.0254, 3);
            this.VerticalLinePrimitive2.Color = System.Drawing.Color.Gray;
            this.VerticalLinePrimitive2.Guid = "786ed53f69f2431e87e5b0a5d7b948e7";
            this.VerticalLinePrimitive2.Name = "VerticalLinePrimitive2";
            this.VerticalLinePrimitive2.Size = 0F;
            this.VerticalLinePrimitive2.EndCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            this.VerticalLinePrimitive2.Interaction = null;
            this.VerticalLinePrimitive2.StartCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            // 
            // VerticalLinePrimitive3
            // 
            this.VerticalLinePrimitive3.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10, 15.8, 0.0254, 3);
            this.VerticalLinePrimitive3.Color = System.Drawing.Color.Gray;
            this.VerticalLinePrimitive3.Guid = "9246809b67d8406ab4e93432ba647671";
            this.VerticalLinePrimitive3.Name = "VerticalLinePrimitive3";
            this.VerticalLinePrimitive3.Size = 0F;
            this.VerticalLinePrimitive3.EndCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            this.VerticalLinePrimitive3.Interaction = null;
            this.VerticalLinePrimitive3.StartCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            // 
            // VerticalLinePrimitive4
            // 
            this.VerticalLinePrimitive4.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.4, 16.2, 0.0254, 2.6);
            this.VerticalLinePrimitive4.Color = System.Drawing.Color.Gray;
            this.VerticalLinePrimitive4.Guid = "b7b63fc78e9149dd9fbfa06808b5b0ca";
            this.VerticalLinePrimitive4.Name = "VerticalLinePrimitive4";
            this.VerticalLinePrimitive4.Size = 0F;
            this.VerticalLinePrimitive4.EndCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            this.VerticalLinePrimitive4.Interaction = null;
            this.VerticalLinePrimitive4.StartCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            // 
            // Box2
            // 
            this.Box2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 7.6, 18.87, 7.67);
            this.Box2.Color = System.Drawing.Color.Gray;
            this.Box2.Guid = "3b31a7ca160846f482a2437a69379a02";
            this.Box2.Name = "Box2";
            this.Box2.Round = 0.08253095F;
            this.Box2.Size = 0F;
            this.Box2.Interaction = null;
            // 
            // VerticalLinePrimitive1
            // 
            this.VerticalLinePrimitive1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.4, 7.6, 0.0254, 7.6);
            this.VerticalLinePrimitive1.Color = System.Drawing.Color.Gray;
            this.VerticalLinePrimitive1.Guid = "e00a918e5f4a4f0190cecaf04613f225";
            this.VerticalLinePrimitive1.Name = "VerticalLinePrimitive1";
            this.VerticalLinePrimitive1.Size = 0F;
            this.VerticalLinePrimitive1.EndCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            this.VerticalLinePrimitive1.Interaction = null;
            this.VerticalLinePrimitive1.StartCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            // 
            // VerticalLinePrimitive5
            // 
            this.VerticalLinePrimitive5.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7, 7.6, 0.0254, 7.6);
            this.VerticalLinePrimitive5.Color = System.Drawing.Color.Gray;
            this.VerticalLinePrimitive5.Guid = "566150994e4f443c9f12ceeb857978eb";
            this.VerticalLinePrimitive5.Name = "VerticalLinePrimitive5";
            this.VerticalLinePrimitive5.Size = 0F;
            this.VerticalLinePrimitive5.EndCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            this.VerticalLinePrimitive5.Interaction = null;
            this.VerticalLinePrimitive5.StartCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            // 
            // VerticalLinePrimitive6
            // 
            this.VerticalLinePrimitive6.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.2, 7.6, 0.0254, 7.6);
            this.VerticalLinePrimitive6.Color = System.Drawing.Color.Gray;
            this.VerticalLinePrimitive6.Guid = "64d221f3e0ac4eafb962fbffeedb0cfd";
            this.VerticalLinePrimitive6.Name = "VerticalLinePrimitive6";
            this.VerticalLinePrimitive6.Size = 0F;
            this.VerticalLinePrimitive6.EndCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            this.VerticalLinePrimitive6.Interaction = null;
            this.VerticalLinePrimitive6.StartCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            // 
            // VerticalLinePrimitive7
            // 
            this.VerticalLinePrimitive7.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10.4, 7.6, 0.0254, 7.6);
            this.VerticalLinePrimitive7.Color = System.Drawing.Color.Gray;
            this.VerticalLinePrimitive7.Guid = "3e3028969bd04396b17b1e0c161c6d77";
            this.VerticalLinePrimitive7.Name = "VerticalLinePrimitive7";
            this.VerticalLinePrimitive7.Size = 0F;
            this.VerticalLinePrimitive7.EndCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            this.VerticalLinePrimitive7.Interaction = null;
            this.VerticalLinePrimitive7.StartCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            // 
            // VerticalLinePrimitive8
            // 
            this.VerticalLinePrimitive8.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.8, 7.6, 0.0254, 7.6);
            this.VerticalLinePrimitive8.Color = System.Drawing.Color.Gray;
            this.VerticalLinePrimitive8.Guid = "4f4a86e38278484a81a252d77ad98e1f";
            this.VerticalLinePrimitive8.Name = "VerticalLinePrimitive8";
            this.VerticalLinePrimitive8.Size = 0F;
            this.VerticalLinePrimitive8.EndCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            this.VerticalLinePrimitive8.Interaction = null;
            this.VerticalLinePrimitive8.StartCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            // 
            // VerticalLinePrimitive9
            // 
            this.VerticalLinePrimitive9.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.6, 7.6, 0.0254, 7.6);
            this.VerticalLinePrimitive9.Color = System.Drawing.Color.Gray;
            this.VerticalLinePrimitive9.Guid = "c8431b8754b64026bdd36b3117db0bb2";
            this.VerticalLinePrimitive9.Name = "VerticalLinePrimitive9";
            this.VerticalLinePrimitive9.Size = 0F;
            this.VerticalLinePrimitive9.EndCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            this.VerticalLinePrimitive9.Interaction = null;
            this.VerticalLinePrimitive9.StartCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            // 
            // Page1
            // 
            this.Page1.ExcelSheetValue = null;
            this.Page1.Interaction = null;
            this.Page1.Margins = new Stimulsoft.Report.Components.StiMargins(1, 1, 1, 1);
            // 
            // Page1_Watermark
            // 
            this.Page1_Watermark.Font = new System.Drawing.Font("Arial", 100F, System.Drawing.FontStyle.Bold);
            this.Page1_Watermark.Image = null;
            this.Page1_Watermark.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(50)))), ((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(0))))));
            // 
            // StyleTitle1
            // 
            this.StyleTitle1.AllowUseBorderSides = false;
            this.StyleTitle1.Description = "";
            this.StyleTitle1.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.StyleTitle1.Name = "Title1";
            this.StyleTitle1.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.StyleTitle1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(152)))), ((int)(((byte)(89))))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.StyleTitle1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.StyleTitle1.Font = new System.Drawing.Font("Arial", 19F);
            this.StyleTitle1.Image = null;
            this.StyleTitle1.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(152)))), ((int)(((byte)(89))))));
            // 
            // StyleTitle2
            // 
            this.StyleTitle2.AllowUseBorderSides = false;
            this.StyleTitle2.Description = "";
            this.StyleTitle2.Name = "Title2";
            this.StyleTitle2.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.StyleTitle2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((int)(((byte)(102)))), ((int)(((byte)(77)))), ((int)(((byte)(38))))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.StyleTitle2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.StyleTitle2.Font = new System.Drawing.Font("Arial", 9F);
            this.StyleTitle2.Image = null;
            this.StyleTitle2.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(102)))), ((int)(((byte)(77)))), ((int)(((byte)(38))))));
            // 
            // StyleHeader1
            // 
            this.StyleHeader1.AllowUseBorderSides = false;
            this.StyleHeader1.Description = "";
            this.StyleHeader1.Name = "Header1";
            this.StyleHeader1.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.StyleHeader1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(152)))), ((int)(((byte)(89))))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.StyleHeader1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.StyleHeader1.Font = new System.Drawing.Font("Arial", 19F);
            this.StyleHeader1.Image = null;
            this.StyleHeader1.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(152)))), ((int)(((byte)(89))))));
            // 
            // StyleHeader2
            // 
            this.StyleHeader2.AllowUseBorderSides = false;
            this.StyleHeader2.Description = "";
            this.StyleHeader2.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.StyleHeader2.Name = "Header2";
            this.StyleHeader2.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.StyleHeader2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(152)))), ((int)(((byte)(89))))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.StyleHeader2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.StyleHeader2.Font = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold);
            this.StyleHeader2.Image = null;
            this.StyleHeader2.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(152)))), ((int)(((byte)(89))))));
            // 
            // StyleHeader3
            // 
            this.StyleHeader3.AllowUseBorderSides = false;
            this.StyleHeader3.AllowUseHorAlignment = true;
            this.StyleHeader3.AllowUseVertAlignment = true;
            this.StyleHeader3.Description = "";
            this.StyleHeader3.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.StyleHeader3.Name = "Header3";
            this.StyleHeader3.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.StyleHeader3.Border = new Stimulsoft.Base.Drawing.StiBorder(((Stimulsoft.Base.Drawing.StiBorderSides)((((Stimulsoft.Base.Drawing.StiBorderSides.Left | Stimulsoft.Base.Drawing.StiBorderSides.Right) 
            | Stimulsoft.Base.Drawing.StiBorderSides.Top)  
            | Stimulsoft.Base.Drawing.StiBorderSides.Bottom))), System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(152)))), ((int)(((byte)(89))))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.StyleHeader3.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(242)))), ((int)(((byte)(234)))), ((int)(((byte)(221))))));
            this.StyleHeader3.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.StyleHeader3.Image = null;
            this.StyleHeader3.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(152)))), ((int)(((byte)(89))))));
            // 
            // StyleHeader4
            // 
            this.StyleHeader4.AllowUseBorderSides = false;
            this.StyleHeader4.Description = "";
            this.StyleHeader4.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.StyleHeader4.Name = "Header4";
            this.StyleHeader4.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.StyleHeader4.Border = new Stimulsoft.Base.Drawing.StiBorder(((Stimulsoft.Base.Drawing.StiBorderSides)((((Stimulsoft.Base.Drawing.StiBorderSides.Left | Stimulsoft.Base.Drawing.StiBorderSides.Right) 
            | Stimulsoft.Base.Drawing.StiBorderSides.Top)  
            | Stimulsoft.Base.Drawing.StiBorderSides.Bottom))), System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(152)))), ((int)(((byte)(89))))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.StyleHeader4.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.StyleHeader4.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.StyleHeader4.Image = null;
            this.StyleHeader4.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(152)))), ((int)(((byte)(89))))));
            // 
            // StyleData1
            // 
            this.StyleData1.AllowUseBorderSides = false;
            this.StyleData1.Description = "";
            this.StyleData1.Name = "Data1";
            this.StyleData1.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.StyleData1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(152)))), ((int)(((byte)(89))))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.StyleData1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.StyleData1.Font = new System.Drawing.Font("Arial", 9F);
            this.StyleData1.Image = null;
            this.StyleData1.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(102)))), ((int)(((byte)(77)))), ((int)(((byte)(38))))));
            // 
            // StyleData2
            // 
            this.StyleData2.AllowUseBorderFormatting = false;
            this.StyleData2.AllowUseBorderSides = false;
            this.StyleData2.AllowUseFont = false;
            this.StyleData2.AllowUseTextBrush = false;
            this.StyleData2.AllowUseTextOptions = false;
            this.StyleData2.Description = "";
            this.StyleData2.Name = "Data2";
            this.StyleData2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.StyleData2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(240)))), ((int)(((byte)(237)))), ((int)(((byte)(232))))));
            this.StyleData2.Font = new System.Drawing.Font("Arial", 9F);
            this.StyleData2.Image = null;
            this.StyleData2.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            // 
            // StyleData3
            // 
            this.StyleData3.AllowUseBorderSides = false;
            this.StyleData3.Description = "";
            this.StyleData3.Name = "Data3";
            this.StyleData3.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.StyleData3.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(152)))), ((int)(((byte)(89))))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.StyleData3.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(240)))), ((int)(((byte)(237)))), ((int)(((byte)(232))))));
            this.StyleData3.Font = new System.Drawing.Font("Arial", 9F);
            this.StyleData3.Image = null;
            this.StyleData3.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(102)))), ((int)(((byte)(77)))), ((int)(((byte)(38))))));
            // 
            // StyleFooter1
            // 
            this.StyleFooter1.AllowUseBorderSides = false;
            this.StyleFooter1.Description = "";
            this.StyleFooter1.Name = "Footer1";
            this.StyleFooter1.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.StyleFooter1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Top, System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(152)))), ((int)(((byte)(89))))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.StyleFooter1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.StyleFooter1.Font = new System.Drawing.Font("Arial", 9F);
            this.StyleFooter1.Image = null;
            this.StyleFooter1.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(102)))), ((int)(((byte)(77)))), ((int)(((byte)(38))))));
            // 
            // StyleFooter2
            // 
            this.StyleFooter2.AllowUseBorderSides = false;
            this.StyleFooter2.Description = "";
            this.StyleFooter2.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.StyleFooter2.Name = "Footer2";
            this.StyleFooter2.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.StyleFooter2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(152)))), ((int)(((byte)(89))))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.StyleFooter2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.StyleFooter2.Font = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold);
            this.StyleFooter2.Image = null;
            this.StyleFooter2.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(152)))), ((int)(((byte)(89))))));
            // 
            // StyleCrossTab
            // 
            this.StyleCrossTab.Color = System.Drawing.Color.FromArgb(((int)(((byte)(242)))), ((int)(((byte)(234)))), ((int)(((byte)(221)))));
            this.StyleCrossTab.Description = "";
            this.StyleCrossTab.Name = "CrossTab";
            // 
            // Report_PrinterSettings
            // 
            this.PrinterSettings = this.Report_PrinterSettings;
            // 
            // Page1
            // 
            this.Page1.Report = this;
            this.Page1.Watermark = this.Page1_Watermark;
            // 
            // PageFooterBand1
            // 
            this.PageFooterBand1.Page = this.Page1;
            this.PageFooterBand1.Parent = this.Page1;
            // 
            // Text31
            // 
            this.Text31.Page = this.Page1;
            this.Text31.Parent = this.PageFooterBand1;
            // 
            // Text32
            // 
            this.Text32.Page = this.Page1;
            this.Text32.Parent = this.PageFooterBand1;
            // 
            // Text37
            // 
            this.Text37.Page = this.Page1;
            this.Text37.Parent = this.PageFooterBand1;
            // 
            // Text36
            // 
            this.Text36.Page = this.Page1;
            this.Text36.Parent = this.PageFooterBand1;
            // 
            // Text33
            // 
            this.Text33.Page = this.Page1;
            this.Text33.Parent = this.PageFooterBand1;
            // 
            // Text56
            // 
            this.Text56.Page = this.Page1;
            this.Text56.Parent = this.PageFooterBand1;
            // 
            // Text57
            // 
            this.Text57.Page = this.Page1;
            this.Text57.Parent = this.PageFooterBand1;
            // 
            // Text58
            // 
            this.Text58.Page = this.Page1;
            this.Text58.Parent = this.PageFooterBand1;
            // 
            // Text59
            // 
            this.Text59.Page = this.Page1;
            this.Text59.Parent = this.PageFooterBand1;
            // 
            // Text60
            // 
            this.Text60.Page = this.Page1;
            this.Text60.Parent = this.PageFooterBand1;
            // 
            // Text2
            // 
            this.Text2.Page = this.Page1;
            this.Text2.Parent = this.PageFooterBand1;
            // 
            // Text10
            // 
            this.Text10.Page = this.Page1;
            this.Text10.Parent = this.PageFooterBand1;
            // 
            // Text11
            // 
            this.Text11.Page = this.Page1;
            this.Text11.Parent = this.PageFooterBand1;
            // 
            // Text18
            // 
            this.Text18.Page = this.Page1;
            this.Text18.Parent = this.PageFooterBand1;
            // 
            // Text19
            // 
            this.Text19.Page = this.Page1;
            this.Text19.Parent = this.PageFooterBand1;
            // 
            // Text24
            // 
            this.Text24.Page = this.Page1;
            this.Text24.Parent = this.PageFooterBand1;
            // 
            // Text26
            // 
            this.Text26.Page = this.Page1;
            this.Text26.Parent = this.PageFooterBand1;
            // 
            // Text68
            // 
            this.Text68.Page = this.Page1;
            this.Text68.Parent = this.PageFooterBand1;
            // 
            // Text69
            // 
            this.Text69.Page = this.Page1;
            this.Text69.Parent = this.PageFooterBand1;
            // 
            // Text70
            // 
            this.Text70.Page = this.Page1;
            this.Text70.Parent = this.PageFooterBand1;
            // 
            // Text71
            // 
            this.Text71.Page = this.Page1;
            this.Text71.Parent = this.PageFooterBand1;
            // 
            // Text72
            // 
            this.Text72.Page = this.Page1;
            this.Text72.Parent = this.PageFooterBand1;
            // 
            // Text46
            // 
            this.Text46.Page = this.Page1;
            this.Text46.Parent = this.PageFooterBand1;
            // 
            // Text9
            // 
            this.Text9.Page = this.Page1;
            this.Text9.Parent = this.PageFooterBand1;
            // 
            // Text14
            // 
            this.Text14.Page = this.Page1;
            this.Text14.Parent = this.PageFooterBand1;
            // 
            // Text51
            // 
            this.Text51.Page = this.Page1;
            this.Text51.Parent = this.PageFooterBand1;
            // 
            // Text52
            // 
            this.Text52.Page = this.Page1;
            this.Text52.Parent = this.PageFooterBand1;
            // 
            // Text53
            // 
            this.Text53.Page = this.Page1;
            this.Text53.Parent = this.PageFooterBand1;
            // 
            // Text55
            // 
            this.Text55.Page = this.Page1;
            this.Text55.Parent = this.PageFooterBand1;
            // 
            // Text61
            // 
            this.Text61.Page = this.Page1;
            this.Text61.Parent = this.PageFooterBand1;
            // 
            // Text62
            // 
            this.Text62.Page = this.Page1;
            this.Text62.Parent = this.PageFooterBand1;
            // 
            // Text63
            // 
            this.Text63.Page = this.Page1;
            this.Text63.Parent = this.PageFooterBand1;
            // 
            // Text64
            // 
            this.Text64.Page = this.Page1;
            this.Text64.Parent = this.PageFooterBand1;
            // 
            // Text65
            // 
            this.Text65.Page = this.Page1;
            this.Text65.Parent = this.PageFooterBand1;
            // 
            // Text67
            // 
            this.Text67.Page = this.Page1;
            this.Text67.Parent = this.PageFooterBand1;
            // 
            // Text73
            // 
            this.Text73.Page = this.Page1;
            this.Text73.Parent = this.PageFooterBand1;
            // 
            // Text74
            // 
            this.Text74.Page = this.Page1;
            this.Text74.Parent = this.PageFooterBand1;
            // 
            // Text75
            // 
            this.Text75.Page = this.Page1;
            this.Text75.Parent = this.PageFooterBand1;
            // 
            // Text76
            // 
            this.Text76.Page = this.Page1;
            this.Text76.Parent = this.PageFooterBand1;
            // 
            // Text77
            // 
            this.Text77.Page = this.Page1;
            this.Text77.Parent = this.PageFooterBand1;
            // 
            // Text78
            // 
            this.Text78.Page = this.Page1;
            this.Text78.Parent = this.PageFooterBand1;
            // 
            // Text79
            // 
            this.Text79.Page = this.Page1;
            this.Text79.Parent = this.PageFooterBand1;
            // 
            // Text81
            // 
            this.Text81.Page = this.Page1;
            this.Text81.Parent = this.PageFooterBand1;
            // 
            // Text82
            // 
            this.Text82.Page = this.Page1;
            this.Text82.Parent = this.PageFooterBand1;
            // 
            // Text83
            // 
            this.Text83.Page = this.Page1;
            this.Text83.Parent = this.PageFooterBand1;
            // 
            // Text85
            // 
            this.Text85.Page = this.Page1;
            this.Text85.Parent = this.PageFooterBand1;
            // 
            // Text86
            // 
            this.Text86.Page = this.Page1;
            this.Text86.Parent = this.PageFooterBand1;
            // 
            // Text87
            // 
            this.Text87.Page = this.Page1;
            this.Text87.Parent = this.PageFooterBand1;
            // 
            // Text84
            // 
            this.Text84.Page = this.Page1;
            this.Text84.Parent = this.PageFooterBand1;
            // 
            // Text80
            // 
            this.Text80.Page = this.Page1;
            this.Text80.Parent = this.PageFooterBand1;
            // 
            // StartPointPrimitive3
            // 
            this.StartPointPrimitive3.Page = this.Page1;
            this.StartPointPrimitive3.Parent = this.PageFooterBand1;
            // 
            // EndPointPrimitive3
            // 
            this.EndPointPrimitive3.Page = this.Page1;
            this.EndPointPrimitive3.Parent = this.PageFooterBand1;
            // 
            // HorizontalLinePrimitive1
            // 
            this.HorizontalLinePrimitive1.Page = this.Page1;
            this.HorizontalLinePrimitive1.Parent = this.PageFooterBand1;
            // 
            // StartPointPrimitive1
            // 
            this.StartPointPrimitive1.Page = this.Page1;
            this.StartPointPrimitive1.Parent = this.PageFooterBand1;
            // 
            // EndPointPrimitive1
            // 
            this.EndPointPrimitive1.Page = this.Page1;
            this.EndPointPrimitive1.Parent = this.PageFooterBand1;
            // 
            // StartPointPrimitive2
            // 
            this.StartPointPrimitive2.Page = this.Page1;
            this.StartPointPrimitive2.Parent = this.PageFooterBand1;
            // 
            // EndPointPrimitive2
            // 
            this.EndPointPrimitive2.Page = this.Page1;
            this.EndPointPrimitive2.Parent = this.PageFooterBand1;
            // 
            // StartPointPrimitive4
            // 
            this.StartPointPrimitive4.Page = this.Page1;
            this.StartPointPrimitive4.Parent = this.PageFooterBand1;
            // 
            // EndPointPrimitive4
            // 
            this.EndPointPrimitive4.Page = this.Page1;
            this.EndPointPrimitive4.Parent = this.PageFooterBand1;
            // 
            // StartPointPrimitive5
            // 
            this.StartPointPrimitive5.Page = this.Page1;
            this.StartPointPrimitive5.Parent = this.PageFooterBand1;
            // 
            // EndPointPrimitive5
            // 
            this.EndPointPrimitive5.Page = this.Page1;
            this.EndPointPrimitive5.Parent = this.PageFooterBand1;
            // 
            // EndPointPrimitive9
            // 
            this.EndPointPrimitive9.Page = this.Page1;
            this.EndPointPrimitive9.Parent = this.PageFooterBand1;
            // 
            // EndPointPrimitive10
            // 
            this.EndPointPrimitive10.Page = this.Page1;
            this.EndPointPrimitive10.Parent = this.PageFooterBand1;
            // 
            // EndPointPrimitive11
            // 
            this.EndPointPrimitive11.Page = this.Page1;
            this.EndPointPrimitive11.Parent = this.PageFooterBand1;
            // 
            // EndPointPrimitive12
            // 
            this.EndPointPrimitive12.Page = this.Page1;
            this.EndPointPrimitive12.Parent = this.PageFooterBand1;
            // 
            // EndPointPrimitive13
            // 
            this.EndPointPrimitive13.Page = this.Page1;
            this.EndPointPrimitive13.Parent = this.PageFooterBand1;
            // 
            // EndPointPrimitive14
            // 
            this.EndPointPrimitive14.Page = this.Page1;
            this.EndPointPrimitive14.Parent = this.PageFooterBand1;
            // 
            // EndPointPrimitive6
            // 
            this.EndPointPrimitive6.Page = this.Page1;
            this.EndPointPrimitive6.Parent = this.PageFooterBand1;
            // 
            // ReportTitleBand2
            // 
            this.ReportTitleBand2.Page = this.Page1;
            this.ReportTitleBand2.Parent = this.Page1;
            // 
            // Text6
            // 
            this.Text6.Page = this.Page1;
            this.Text6.Parent = this.ReportTitleBand2;
            // 
            // Text7
            // 
            this.Text7.Page = this.Page1;
            this.Text7.Parent = this.ReportTitleBand2;
            // 
            // Text8
            // 
            this.Text8.Page = this.Page1;
            this.Text8.Parent = this.ReportTitleBand2;
            // 
            // Text17
            // 
            this.Text17.Page = this.Page1;
            this.Text17.Parent = this.ReportTitleBand2;
            // 
            // Text16
            // 
            this.Text16.Page = this.Page1;
            this.Text16.Parent = this.ReportTitleBand2;
            // 
            // Text66
            // 
            this.Text66.Page = this.Page1;
            this.Text66.Parent = this.ReportTitleBand2;
            // 
            // Text50
            // 
            this.Text50.Page = this.Page1;
            this.Text50.Parent = this.ReportTitleBand2;
            // 
            // StartPointPrimitive7
            // 
            this.StartPointPrimitive7.Page = this.Page1;
            this.StartPointPrimitive7.Parent = this.ReportTitleBand2;
            // 
            // EndPointPrimitive7
            // 
            this.EndPointPrimitive7.Page = this.Page1;
            this.EndPointPrimitive7.Parent = this.ReportTitleBand2;
            // 
            // ReportTitle1
            // 
            this.ReportTitle1.Page = this.Page1;
            this.ReportTitle1.Parent = this.Page1;
            // 
            // Text1
            // 
            this.Text1.Page = this.Page1;
            this.Text1.Parent = this.ReportTitle1;
            // 
            // Text3
            // 
            this.Text3.Page = this.Page1;
            this.Text3.Parent = this.ReportTitle1;
            // 
            // Text12
            // 
            this.Text12.Page = this.Page1;
            this.Text12.Parent = this.ReportTitle1;
            // 
            // Text13
            // 
            this.Text13.Page = this.Page1;
            this.Text13.Parent = this.ReportTitle1;
            // 
            // Text20
            // 
            this.Text20.Page = this.Page1;
            this.Text20.Parent = this.ReportTitle1;
            // 
            // Text4
            // 
            this.Text4.Page = this.Page1;
            this.Text4.Parent = this.ReportTitle1;
            // 
            // Text5
            // 
            this.Text5.Page = this.Page1;
            this.Text5.Parent = this.ReportTitle1;
            // 
            // Text25
            // 
            this.Text25.Page = this.Page1;
            this.Text25.Parent = this.ReportTitle1;
            // 
            // Text54
            // 
            this.Text54.Page = this.Page1;
            this.Text54.Parent = this.ReportTitle1;
            // 
            // Text15
            // 
            this.Text15.Page = this.Page1;
            this.Text15.Parent = this.ReportTitle1;
            // 
            // Text21
            // 
            this.Text21.Page = this.Page1;
            this.Text21.Parent = this.ReportTitle1;
            // 
            // Text22
            // 
            this.Text22.Page = this.Page1;
            this.Text22.Parent = this.ReportTitle1;
            // 
            // Text23
            // 
            this.Text23.Page = this.Page1;
            this.Text23.Parent = this.ReportTitle1;
            // 
            // Text27
            // 
            this.Text27.Page = this.Page1;
            this.Text27.Parent = this.ReportTitle1;
            // 
            // Text28
            // 
            this.Text28.Page = this.Page1;
            this.Text28.Parent = this.ReportTitle1;
            // 
            // Text29
            // 
            this.Text29.Page = this.Page1;
            this.Text29.Parent = this.ReportTitle1;
            // 
            // Text30
            // 
            this.Text30.Page = this.Page1;
            this.Text30.Parent = this.ReportTitle1;
            // 
            // Text34
            // 
            this.Text34.Page = this.Page1;
            this.Text34.Parent = this.ReportTitle1;
            // 
            // Text35
            // 
            this.Text35.Page = this.Page1;
            this.Text35.Parent = this.ReportTitle1;
            // 
            // Text39
            // 
            this.Text39.Page = this.Page1;
            this.Text39.Parent = this.ReportTitle1;
            // 
            // Text41
            // 
            this.Text41.Page = this.Page1;
            this.Text41.Parent = this.ReportTitle1;
            // 
            // Text42
            // 
            this.Text42.Page = this.Page1;
            this.Text42.Parent = this.ReportTitle1;
            // 
            // Text43
            // 
            this.Text43.Page = this.Page1;
            this.Text43.Parent = this.ReportTitle1;
            // 
            // Text44
            // 
            this.Text44.Page = this.Page1;
            this.Text44.Parent = this.ReportTitle1;
            // 
            // Text45
            // 
            this.Text45.Page = this.Page1;
            this.Text45.Parent = this.ReportTitle1;
            // 
            // Text47
            // 
            this.Text47.Page = this.Page1;
            this.Text47.Parent = this.ReportTitle1;
            // 
            // Text38
            // 
            this.Text38.Page = this.Page1;
            this.Text38.Parent = this.ReportTitle1;
            // 
            // Text40
            // 
            this.Text40.Page = this.Page1;
            this.Text40.Parent = this.ReportTitle1;
            // 
            // Text48
            // 
            this.Text48.Page = this.Page1;
            this.Text48.Parent = this.ReportTitle1;
            // 
            // Text49
            // 
            this.Text49.Page = this.Page1;
            this.Text49.Parent = this.ReportTitle1;
            // 
            // StartPointPrimitive8
            // 
            this.StartPointPrimitive8.Page = this.Page1;
            this.StartPointPrimitive8.Parent = this.ReportTitle1;
            // 
            // EndPointPrimitive8
            // 
            this.EndPointPrimitive8.Page = this.Page1;
            this.EndPointPrimitive8.Parent = this.ReportTitle1;
            // 
            // StartPointPrimitive6
            // 
            this.StartPointPrimitive6.Page = this.Page1;
            this.StartPointPrimitive6.Parent = this.ReportTitle1;
            // 
            // StartPointPrimitive9
            // 
            this.StartPointPrimitive9.Page = this.Page1;
            this.StartPointPrimitive9.Parent = this.ReportTitle1;
            // 
            // StartPointPrimitive10
            // 
            this.StartPointPrimitive10.Page = this.Page1;
            this.StartPointPrimitive10.Parent = this.ReportTitle1;
            // 
            // StartPointPrimitive11
            // 
            this.StartPointPrimitive11.Page = this.Page1;
            this.StartPointPrimitive11.Parent = this.ReportTitle1;
            // 
            // StartPointPrimitive12
            // 
            this.StartPointPrimitive12.Page = this.Page1;
            this.StartPointPrimitive12.Parent = this.ReportTitle1;
            // 
            // StartPointPrimitive13
            // 
            this.StartPointPrimitive13.Page = this.Page1;
            this.StartPointPrimitive13.Parent = this.ReportTitle1;
            // 
            // StartPointPrimitive14
            // 
            this.StartPointPrimitive14.Page = this.Page1;
            this.StartPointPrimitive14.Parent = this.ReportTitle1;
            // 
            // Tablesp_venDetalle
            // 
            this.Tablesp_venDetalle.Page = this.Page1;
            this.Tablesp_venDetalle.Parent = this.Page1;
            // 
            // Tablesp_venDetalle_Cell1
            // 
            this.Tablesp_venDetalle_Cell1.Page = this.Page1;
            this.Tablesp_venDetalle_Cell1.Parent = this.Tablesp_venDetalle;
            // 
            // Tablesp_venDetalle_Cell2
            // 
            this.Tablesp_venDetalle_Cell2.Page = this.Page1;
            this.Tablesp_venDetalle_Cell2.Parent = this.Tablesp_venDetalle;
            // 
            // Tablesp_venDetalle_Cell3
            // 
            this.Tablesp_venDetalle_Cell3.Page = this.Page1;
            this.Tablesp_venDetalle_Cell3.Parent = this.Tablesp_venDetalle;
            // 
            // Tablesp_venDetalle_Cell4
            // 
            this.Tablesp_venDetalle_Cell4.Page = this.Page1;
            this.Tablesp_venDetalle_Cell4.Parent = this.Tablesp_venDetalle;
            // 
            // Tablesp_venDetalle_Cell5
            // 
            this.Tablesp_venDetalle_Cell5.Page = this.Page1;
            this.Tablesp_venDetalle_Cell5.Parent = this.Tablesp_venDetalle;
            // 
            // Tablesp_venDetalle_Cell6
            // 
            this.Tablesp_venDetalle_Cell6.Page = this.Page1;
            this.Tablesp_venDetalle_Cell6.Parent = this.Tablesp_venDetalle;
            // 
            // Tablesp_venDetalle_Cell7
            // 
            this.Tablesp_venDetalle_Cell7.Page = this.Page1;
            this.Tablesp_venDetalle_Cell7.Parent = this.Tablesp_venDetalle;
            // 
            // Tablesp_venDetalle_Cell8
            // 
            this.Tablesp_venDetalle_Cell8.Page = this.Page1;
            this.Tablesp_venDetalle_Cell8.Parent = this.Tablesp_venDetalle;
            // 
            // Tablesp_venDetalle_Cell9
            // 
            this.Tablesp_venDetalle_Cell9.Page = this.Page1;
            this.Tablesp_venDetalle_Cell9.Parent = this.Tablesp_venDetalle;
            // 
            // Tablesp_venDetalle_Cell10
            // 
            this.Tablesp_venDetalle_Cell10.Page = this.Page1;
            this.Tablesp_venDetalle_Cell10.Parent = this.Tablesp_venDetalle;
            // 
            // Tablesp_venDetalle_Cell11
            // 
            this.Tablesp_venDetalle_Cell11.Page = this.Page1;
            this.Tablesp_venDetalle_Cell11.Parent = this.Tablesp_venDetalle;
            // 
            // Tablesp_venDetalle_Cell12
            // 
            this.Tablesp_venDetalle_Cell12.Page = this.Page1;
            this.Tablesp_venDetalle_Cell12.Parent = this.Tablesp_venDetalle;
            // 
            // Tablesp_venDetalle_Cell13
            // 
            this.Tablesp_venDetalle_Cell13.Page = this.Page1;
            this.Tablesp_venDetalle_Cell13.Parent = this.Tablesp_venDetalle;
            // 
            // Tablesp_venDetalle_Cell14
            // 
            this.Tablesp_venDetalle_Cell14.Page = this.Page1;
            this.Tablesp_venDetalle_Cell14.Parent = this.Tablesp_venDetalle;
            // 
            // RectánguloRedondeado2
            // 
            this.RectánguloRedondeado2.Page = this.Page1;
            this.RectánguloRedondeado2.Parent = this.Page1;
            // 
            // RectanglePrimitive1
            // 
            this.RectanglePrimitive1.Page = this.Page1;
            this.RectanglePrimitive1.Parent = this.Page1;
            // 
            // Box1
            // 
            this.Box1.Page = this.Page1;
            this.Box1.Parent = this.Page1;
            // 
            // RoundedRectanglePrimitive1
            // 
            this.RoundedRectanglePrimitive1.Page = this.Page1;
            this.RoundedRectanglePrimitive1.Parent = this.Page1;
            // 
            // VerticalLinePrimitive2
            // 
            this.VerticalLinePrimitive2.Page = this.Page1;
            this.VerticalLinePrimitive2.Parent = this.Page1;
            // 
            // VerticalLinePrimitive3
            // 
            this.VerticalLinePrimitive3.Page = this.Page1;
            this.VerticalLinePrimitive3.Parent = this.Page1;
            // 
            // VerticalLinePrimitive4
            // 
            this.VerticalLinePrimitive4.Page = this.Page1;
            this.VerticalLinePrimitive4.Parent = this.Page1;
            // 
            // Box2
            // 
            this.Box2.Page = this.Page1;
            this.Box2.Parent = this.Page1;
            // 
            // VerticalLinePrimitive1
            // 
            this.VerticalLinePrimitive1.Page = this.Page1;
            this.VerticalLinePrimitive1.Parent = this.Page1;
            // 
            // VerticalLinePrimitive5
            // 
            this.VerticalLinePrimitive5.Page = this.Page1;
            this.VerticalLinePrimitive5.Parent = this.Page1;
            // 
            // VerticalLinePrimitive6
            // 
            this.VerticalLinePrimitive6.Page = this.Page1;
            this.VerticalLinePrimitive6.Parent = this.Page1;
            // 
            // VerticalLinePrimitive7
            // 
            this.VerticalLinePrimitive7.Page = this.Page1;
            this.VerticalLinePrimitive7.Parent = this.Page1;
            // 
            // VerticalLinePrimitive8
            // 
            this.VerticalLinePrimitive8.Page = this.Page1;
            this.VerticalLinePrimitive8.Parent = this.Page1;
            // 
            // VerticalLinePrimitive9
            // 
            this.VerticalLinePrimitive9.Page = this.Page1;
            this.VerticalLinePrimitive9.Parent = this.Page1;
            // 
            // Page1.PageFooterBand1
            // 
            this.PageFooterBand1.Components.Clear();
            this.PageFooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text31,
            this.Text32,
            this.Text37,
            this.Text36,
            this.Text33,
            this.Text56,
            this.Text57,
            this.Text58,
            this.Text59,
            this.Text60,
            this.Text2,
            this.Text10,
            this.Text11,
            this.Text18,
            this.Text19,
            this.Text24,
            this.Text26,
            this.Text68,
            this.Text69,
            this.Text70,
            this.Text71,
            this.Text72,
            this.Text46,
            this.Text9,
            this.Text14,
            this.Text51,
            this.Text52,
            this.Text53,
            this.Text55,
            this.Text61,
            this.Text62,
            this.Text63,
            this.Text64,
            this.Text65,
            this.Text67,
            this.Text73,
            this.Text74,
            this.Text75,
            this.Text76,
            this.Text77,
            this.Text78,
            this.Text79,
            this.Text81,
            this.Text82,
            this.Text83,
            this.Text85,
            this.Text86,
            this.Text87,
            this.Text84,
            this.Text80,
            this.StartPointPrimitive3,
            this.EndPointPrimitive3,
            this.HorizontalLinePrimitive1,
            this.StartPointPrimitive1,
            this.EndPointPrimitive1,
            this.StartPointPrimitive2,
            this.EndPointPrimitive2,
            this.StartPointPrimitive4,
            this.EndPointPrimitive4,
            this.StartPointPrimitive5,
            this.EndPointPrimitive5,
            this.EndPointPrimitive9,
            this.EndPointPrimitive10,
            this.EndPointPrimitive11,
            this.EndPointPrimitive12,
            this.EndPointPrimitive13,
            this.EndPointPrimitive14,
            this.EndPointPrimitive6});
            // 
            // Page1.ReportTitleBand2
            // 
            this.ReportTitleBand2.Components.Clear();
            this.ReportTitleBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text6,
            this.Text7,
            this.Text8,
            this.Text17,
            this.Text16,
            this.Text66,
            this.Text50,
            this.StartPointPrimitive7,
            this.EndPointPrimitive7});
            // 
            // Page1.ReportTitle1
            // 
            this.ReportTitle1.Components.Clear();
            this.ReportTitle1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text1,
            this.Text3,
            this.Text12,
            this.Text13,
            this.Text20,
            this.Text4,
            this.Text5,
            this.Text25,
            this.Text54,
            this.Text15,
            this.Text21,
            this.Text22,
            this.Text23,
            this.Text27,
            this.Text28,
            this.Text29,
            this.Text30,
            this.Text34,
            this.Text35,
            this.Text39,
            this.Text41,
            this.Text42,
            this.Text43,
            this.Text44,
            this.Text45,
            this.Text47,
            this.Text38,
            this.Text40,
            this.Text48,
            this.Text49,
            this.StartPointPrimitive8,
            this.EndPointPrimitive8,
            this.StartPointPrimitive6,
            this.StartPointPrimitive9,
            this.StartPointPrimitive10,
            this.StartPointPrimitive11,
            this.StartPointPrimitive12,
            this.StartPointPrimitive13,
            this.StartPointPrimitive14});
            // 
            // Page1.Tablesp_venDetalle
            // 
            this.Tablesp_venDetalle.Components.Clear();
            this.Tablesp_venDetalle.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Tablesp_venDetalle_Cell1,
            this.Tablesp_venDetalle_Cell2,
            this.Tablesp_venDetalle_Cell3,
            this.Tablesp_venDetalle_Cell4,
            this.Tablesp_venDetalle_Cell5,
            this.Tablesp_venDetalle_Cell6,
            this.Tablesp_venDetalle_Cell7,
            this.Tablesp_venDetalle_Cell8,
            this.Tablesp_venDetalle_Cell9,
            this.Tablesp_venDetalle_Cell10,
            this.Tablesp_venDetalle_Cell11,
            this.Tablesp_venDetalle_Cell12,
            this.Tablesp_venDetalle_Cell13,
            this.Tablesp_venDetalle_Cell14});
            // 
            // Page1
            // 
            this.Page1.Components.Clear();
            this.Page1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageFooterBand1,
            this.ReportTitleBand2,
            this.ReportTitle1,
            this.Tablesp_venDetalle,
            this.RectánguloRedondeado2,
            this.RectanglePrimitive1,
            this.Box1,
            this.RoundedRectanglePrimitive1,
            this.VerticalLinePrimitive2,
            this.VerticalLinePrimitive3,
            this.VerticalLinePrimitive4,
            this.Box2,
            this.VerticalLinePrimitive1,
            this.VerticalLinePrimitive5,
            this.VerticalLinePrimitive6,
            this.VerticalLinePrimitive7,
            this.VerticalLinePrimitive8,
            this.VerticalLinePrimitive9});
            // 
            // Page1
            // 
            this.Pages.Clear();
            this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
            this.Page1});
            this.Styles.Clear();
            this.Styles.AddRange(new Stimulsoft.Report.StiBaseStyle[] {
            this.StyleTitle1,
            this.StyleTitle2,
            this.StyleHeader1,
            this.StyleHeader2,
            this.StyleHeader3,
            this.StyleHeader4,
            this.StyleData1,
            this.StyleData2,
            this.StyleData3,
            this.StyleFooter1,
            this.StyleFooter2,
            this.StyleCrossTab});
            // 
            // sp_Registro_Sel
            // 
            this.sp_Registro_Sel.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("idcomuna", "idcomuna", "idcomuna", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("empresa", "empresa", "empresa", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("rutemp", "rutemp", "rutemp", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("digemp", "digemp", "digemp", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("diremp", "diremp", "diremp", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("regemp", "regemp", "regemp", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("ciudad", "ciudad", "ciudad", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fonemp1", "fonemp1", "fonemp1", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("faxemp1", "faxemp1", "faxemp1", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("emaemp", "emaemp", "emaemp", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("giremp", "giremp", "giremp", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Comuna", "Comuna", "Comuna", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("imagen1", "imagen1", "imagen1", typeof(byte[]))});
            this.DataSources.Add(this.sp_Registro_Sel);
            // 
            // sp_venDetalle
            // 
            this.sp_venDetalle.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("numlin", "numlin", "numlin", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codbus", "codbus", "codbus", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomart", "nomart", "nomart", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("abruni", "abruni", "abruni", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cantidad", "cantidad", "cantidad", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("canalt", "canalt", "canalt", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("preuni", "preuni", "preuni", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("preuniadi", "preuniadi", "preuniadi", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("pretot", "pretot", "pretot", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("pretotadi", "pretotadi", "pretotadi", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecent", "fecent", "fecent", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("glolin", "glolin", "glolin", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomprod", "nomprod", "nomprod", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("checkglolin", "checkglolin", "checkglolin", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("preunipar", "preunipar", "preunipar", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("pretotpar", "pretotpar", "pretotpar", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("porcdescuento", "porcdescuento", "porcdescuento", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descuento", "descuento", "descuento", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomart2", "nomart2", "nomart2", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("porcadicional", "porcadicional", "porcadicional", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("adicional", "adicional", "adicional", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codcen", "codcen", "codcen", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codana", "codana", "codana", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("tip_impadi", "tip_impadi", "tip_impadi", typeof(int))});
            this.DataSources.Add(this.sp_venDetalle);
            // 
            // sp_venImpresion_Doctos_1_6
            // 
            this.sp_venImpresion_Doctos_1_6.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("coddoc", "coddoc", "coddoc", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("numinv", "numinv", "numinv", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecdoc", "fecdoc", "fecdoc", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecven", "fecven", "fecven", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("rutcte", "rutcte", "rutcte", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("digcte", "digcte", "digcte", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomcte", "nomcte", "nomcte", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codcen", "codcen", "codcen", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codmon", "codmon", "codmon", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nommon", "nommon", "nommon", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("monpar", "monpar", "monpar", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("glosa", "glosa", "glosa", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("coment", "coment", "coment", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("subtotal", "subtotal", "subtotal", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descuentos", "descuentos", "descuentos", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("neto", "neto", "neto", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("iva", "iva", "iva", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("poriva", "poriva", "poriva", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("total", "total", "total", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codbus", "codbus", "codbus", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomart", "nomart", "nomart", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("abruni", "abruni", "abruni", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cantidad", "cantidad", "cantidad", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("preuni", "preuni", "preuni", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("pretot", "pretot", "pretot", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecent", "fecent", "fecent", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("glolin", "glolin", "glolin", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("dircte", "dircte", "dircte", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Comuna", "Comuna", "Comuna", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("faxcte1", "faxcte1", "faxcte1", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("foncte1", "foncte1", "foncte1", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomdoc1", "nomdoc1", "nomdoc1", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("docref1", "docref1", "docref1", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecref1", "fecref1", "fecref1", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomdoc2", "nomdoc2", "nomdoc2", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("docref2", "docref2", "docref2", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecref2", "fecref2", "fecref2", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("docref3", "docref3", "docref3", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomdoc3", "nomdoc3", "nomdoc3", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecref3", "fecref3", "fecref3", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("exento", "exento", "exento", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("subtotaladi", "subtotaladi", "subtotaladi", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("exentoadi", "exentoadi", "exentoadi", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descuentosadi", "descuentosadi", "descuentosadi", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("recargosadi", "recargosadi", "recargosadi", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("netoadi", "netoadi", "netoadi", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("ivaadi", "ivaadi", "ivaadi", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("totaladi", "totaladi", "totaladi", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("plapag", "plapag", "plapag", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codlis", "codlis", "codlis", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("estado", "estado", "estado", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("gloser", "gloser", "gloser", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codloc", "codloc", "codloc", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codven", "codven", "codven", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("motivo", "motivo", "motivo", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomloc", "nomloc", "nomloc", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomven", "nomven", "nomven", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("numlin", "numlin", "numlin", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomdoc", "nomdoc", "nomdoc", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("gircte", "gircte", "gircte", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nompag", "nompag", "nompag", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("pattra", "pattra", "pattra", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("ruttra", "ruttra", "ruttra", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("digtra", "digtra", "digtra", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("dirdes", "dirdes", "dirdes", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("comdes", "comdes", "comdes", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("ciudad", "ciudad", "ciudad", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("ciudes", "ciudes", "ciudes", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("regdes", "regdes", "regdes", typeof(string))});
            this.DataSources.Add(this.sp_venImpresion_Doctos_1_6);
            this.Dictionary.Databases.AddRange(new Stimulsoft.Report.Dictionary.StiDatabase[] {
            new Stimulsoft.Report.Dictionary.StiSqlDatabase("Conexión", "Conexión", "Initial Catalog=SalesDb;Integrated Security=False;User ID" +
                        "=sa;Data Source=dbserver.example\\SQLEXPRESS;Persist Security Info=True", false)});
            this.sp_Registro_Sel.Connecting += new System.EventHandler(this.Getsp_Registro_Sel_SqlCommand);
            this.sp_venDetalle.Connecting += new System.EventHandler(this.Getsp_venDetalle_SqlCommand);
            this.sp_venImpresion_Doctos_1_6.Connecting += new System.EventHandler(this.Getsp_venImpresion_Doctos_1_6_SqlCommand);
        }
    }
}

#pragma warning restore 1634, 1591
#pragma warning restore 472
#pragma warning restore 108
#pragma warning restore 114
#pragma warning restore 219
#pragma warning restore 168
#endregion
