#pragma warning disable 1591

namespace StiReports
{
	public partial class Report : Stimulsoft.Report.StiReport 
	{
		/// <summary>
		/// RutEmpresa is a plain string with no checks or normalization here. Until it is assigned
		/// it is null, so a call such as RutEmpresa.Trim() throws NullReferenceException, while
		/// string concatenation treats the null as empty text.
		/// </summary>
		public string RutEmpresa;
		/// <summary>
		/// Cliente follows the same rules as RutEmpresa: a public, mutable string that is null by
		/// default. Null and empty are distinct values here, and nothing in this class maps one to
		/// the other.
		/// </summary>
		public string Cliente;
		/// <summary>
		/// Npfin and Npini are 64-bit signed longs, unlike the int fields below, so they accept
		/// values up to 9,223,372,036,854,775,807. For example, 3,000,000,000 fits here but would
		/// overflow codsuc or any other int field. Both default to 0, and nothing here requires
		/// Npini to be less than or equal to Npfin.
		/// </summary>
		public long Npfin;
		public long Npini;
		/// <summary>
		/// FecIni and FecFin both default to DateTime.MinValue, so they compare equal when neither
		/// is set. If only FecIni gets a real value, FecIni &gt; FecFin holds. No code here orders,
		/// clamps or checks them, and because DateTime is a value type, each assignment stores its
		/// own copy, including its Kind.
		/// </summary>
		public System.DateTime FecIni;
		public System.DateTime FecFin;
		/// <summary>
		/// Vendedores, codsuc, unineg, tipo, analisis and Calculo are 32-bit ints with range
		/// -2,147,483,648 to 2,147,483,647, and each defaults to 0. An unset field therefore cannot
		/// be told apart from an explicit 0, so if 0 is a meaningful value for any of them, the
		/// caller must assign it rather than rely on the default.
		/// </summary>
		public int Vendedores;
		public int codsuc;
		public int unineg;
		public int tipo;
		public int analisis;
		public int Calculo;
				/// <summary>
				/// MargenDetallado is the first of the six page fields. Its group, ending at
				/// MargenDetallado_Watermark, declares a page footer, a title, three group headers,
				/// a column header, one data band, three group footers and a footer. Every field is
				/// an independent reference, so assigning a new StiPage here leaves the band and
				/// text fields holding the same objects they held before.
				/// </summary>
				public Stimulsoft.Report.Components.StiPage MargenDetallado;
		/// <summary>
		/// Only two text fields, Text285 and Text93, follow PageFooterBand4, and neither has a sum
		/// service beside it. This differs from the page footers of MargenVendedor and
		/// MargenVendedorVale, which are followed by summed texts.
		/// </summary>
		public Stimulsoft.Report.Components.StiPageFooterBand PageFooterBand4;
		public Stimulsoft.Report.Components.StiText Text285;
		public Stimulsoft.Report.Components.StiText Text93;
		/// <summary>
		/// Ten text fields follow ReportTitleBand4, with suffixes jumping from Text94 to Text316.
		/// The numeric suffix therefore does not give position or order on the page; look
		/// components up by name, not by counting.
		/// </summary>
		public Stimulsoft.Report.Components.StiReportTitleBand ReportTitleBand4;
		public Stimulsoft.Report.Components.StiText Text94;
		public Stimulsoft.Report.Components.StiText Text95;
		public Stimulsoft.Report.Components.StiText Text96;
		public Stimulsoft.Report.Components.StiText Text97;
		public Stimulsoft.Report.Components.StiText Text99;
		public Stimulsoft.Report.Components.StiText Text100;
		public Stimulsoft.Report.Components.StiText Text103;
		public Stimulsoft.Report.Components.StiText Text105;
		public Stimulsoft.Report.Components.StiText Text178;
		public Stimulsoft.Report.Components.StiText Text316;
		/// <summary>
		/// The group headers are declared as GroupHeaderBand5, 7 and 6, and the group footers below
		/// as GroupFooterBand5, 4 and 3, so the suffixes do not line up between headers and
		/// footers. GroupHeaderBand5 and GroupHeaderBand6 are each followed by two texts;
		/// GroupHeaderBand7 is followed by none.
		/// </summary>
		public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand5;
		public Stimulsoft.Report.Components.StiText Text112;
		public Stimulsoft.Report.Components.StiText Text49;
		public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand7;
		public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand6;
		public Stimulsoft.Report.Components.StiText Text115;
		public Stimulsoft.Report.Components.StiText Text116;
		/// <summary>
		/// Twenty text fields follow HeaderBand4, including Text1 to Text15. A class cannot declare
		/// two fields with the same name, so every text box on all six pages needs a distinct
		/// suffix, and a newly added component must take a name no other field uses.
		/// </summary>
		public Stimulsoft.Report.Components.StiHeaderBand HeaderBand4;
		public Stimulsoft.Report.Components.StiText Text17;
		public Stimulsoft.Report.Components.StiText Text118;
		public Stimulsoft.Report.Components.StiText Text123;
		public Stimulsoft.Report.Components.StiText Text125;
		public Stimulsoft.Report.Components.StiText Text126;
		public Stimulsoft.Report.Components.StiText Text1;
		public Stimulsoft.Report.Components.StiText Text2;
		public Stimulsoft.Report.Components.StiText Text3;
		public Stimulsoft.Report.Components.StiText Text4;
		public Stimulsoft.Report.Components.StiText Text5;
		public Stimulsoft.Report.Components.StiText Text6;
		public Stimulsoft.Report.Components.StiText Text7;
		public Stimulsoft.Report.Components.StiText Text8;
		public Stimulsoft.Report.Components.StiText Text9;
		public Stimulsoft.Report.Components.StiText Text10;
		public Stimulsoft.Report.Components.StiText Text11;
		public Stimulsoft.Report.Components.StiText Text12;
		public Stimulsoft.Report.Components.StiText Text13;
		public Stimulsoft.Report.Components.StiText Text14;
		public Stimulsoft.Report.Components.StiText Text15;
		/// <summary>
		/// DataBand4 is the only one of the six data band fields with text fields declared directly
		/// after it: eleven, from Text16 to Text18. The other five data bands are followed
		/// immediately by a group footer. Since field order carries no meaning, this alone does not
		/// show which band holds those texts.
		/// </summary>
		public Stimulsoft.Report.Components.StiDataBand DataBand4;
		public Stimulsoft.Report.Components.StiText Text16;
		public Stimulsoft.Report.Components.StiText Text127;
		public Stimulsoft.Report.Components.StiText Text128;
		public Stimulsoft.Report.Components.StiText Text129;
		public Stimulsoft.Report.Components.StiText Text130;
		public Stimulsoft.Report.Components.StiText Text131;
		public Stimulsoft.Report.Components.StiText Text132;
		public Stimulsoft.Report.Components.StiText Text133;
		public Stimulsoft.Report.Components.StiText Text134;
		public Stimulsoft.Report.Components.StiText Text135;
		public Stimulsoft.Report.Components.StiText Text18;
		/// <summary>
		/// Nine text fields follow GroupFooterBand5, and eight of them are paired with
		/// StiSumDecimalFunctionService fields named after the text. Text25 has two services,
		/// Text21 has four and the rest have one, for twelve in total (1+1+4+1+1+1+2+1). Text68 is
		/// the one text with no service beside it.
		/// </summary>
		public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand5;
		public Stimulsoft.Report.Components.StiText Text68;
		public Stimulsoft.Report.Components.StiText Text137;
		/// <summary>
		/// Each StiSumDecimalFunctionService is a separate reference field for a decimal sum
		/// aggregate. Giving every text its own field keeps one text's total apart from another's,
		/// but only if each field is assigned a distinct instance; two fields holding the same
		/// object would share its state.
		/// </summary>
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text137_Sum;
		public Stimulsoft.Report.Components.StiText Text19;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text19_Sum;
		public Stimulsoft.Report.Components.StiText Text21;
		/// <summary>
		/// Text21 has four numbered services, Sum1 to Sum4, where most texts have a single
		/// unnumbered _Sum. The number only tells the fields apart. Every one of them is public, so
		/// renaming or removing one changes the class's public surface and breaks any code that
		/// names it.
		/// </summary>
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text21_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text21_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text21_Sum3;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text21_Sum4;
		public Stimulsoft.Report.Components.StiText Text22;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text22_Sum;
		public Stimulsoft.Report.Components.StiText Text23;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text23_Sum;
		public Stimulsoft.Report.Components.StiText Text24;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text24_Sum;
		public Stimulsoft.Report.Components.StiText Text25;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text25_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text25_Sum2;
		public Stimulsoft.Report.Components.StiText Text146;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text146_Sum;
		/// <summary>
		/// GroupFooterBand4 is declared with no fields between it and GroupFooterBand3, as
		/// GroupHeaderBand7 is among the headers. On this page the sum services therefore appear
		/// only after GroupFooterBand5, GroupFooterBand3 and FooterBand4.
		/// </summary>
		public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand4;
		/// <summary>
		/// GroupFooterBand3 has the same totals as GroupFooterBand5, nine texts and twelve
		/// services, in a different order. Text107, declared last, is the one with four services,
		/// and Text111 has two (1+1+1+1+1+2+1+4 = 12). Text26 has none.
		/// </summary>
		public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand3;
		public Stimulsoft.Report.Components.StiText Text26;
		public Stimulsoft.Report.Components.StiText Text69;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text69_Sum;
		public Stimulsoft.Report.Components.StiText Text70;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text70_Sum;
		public Stimulsoft.Report.Components.StiText Text108;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text108_Sum;
		public Stimulsoft.Report.Components.StiText Text109;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text109_Sum;
		public Stimulsoft.Report.Components.StiText Text110;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text110_Sum;
		public Stimulsoft.Report.Components.StiText Text111;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text111_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text111_Sum2;
		public Stimulsoft.Report.Components.StiText Text286;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text286_Sum;
		public Stimulsoft.Report.Components.StiText Text107;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text107_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text107_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text107_Sum3;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text107_Sum4;
		/// <summary>
		/// FooterBand4 repeats the twelve-service shape a third time. Text113 has no service;
		/// Text114, Text117, Text120 and Text121 have one each, then Text136 one, Text144 two,
		/// Text287 one and Text119 four. That makes 3 × 12 = 36 sum services on this page, all
		/// after its three summing bands.
		/// </summary>
		public Stimulsoft.Report.Components.StiFooterBand FooterBand4;
		public Stimulsoft.Report.Components.StiText Text113;
		public Stimulsoft.Report.Components.StiText Text114;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text114_Sum;
		public Stimulsoft.Report.Components.StiText Text117;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text117_Sum;
		public Stimulsoft.Report.Components.StiText Text120;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text120_Sum;
		public Stimulsoft.Report.Components.StiText Text121;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text121_Sum;
		public Stimulsoft.Report.Components.StiText Text136;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text136_Sum;
		public Stimulsoft.Report.Components.StiText Text144;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text144_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text144_Sum2;
		public Stimulsoft.Report.Components.StiText Text287;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text287_Sum;
		public Stimulsoft.Report.Components.StiText Text119;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text119_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text119_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text119_Sum3;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text119_Sum4;
		/// <summary>
		/// Each of the six pages has exactly one watermark field, named after the page with a
		/// _Watermark suffix. It is declared last in that page's group, and the next StiPage field
		/// begins the following page's group.
		/// </summary>
		public Stimulsoft.Report.Components.StiWatermark MargenDetallado_Watermark;
/// <summary>
/// MargenFamilia has a flatter layout than MargenDetallado: one group header with no texts after
/// it, one column header, one data band, one group footer and one footer. Its page footer has two
/// plain texts and its title band has ten, as on the first page.
/// </summary>
public Stimulsoft.Report.Components.StiPage MargenFamilia;
		public Stimulsoft.Report.Components.StiPageFooterBand PageFooterBand1;
		public Stimulsoft.Report.Components.StiText Text20;
		public Stimulsoft.Report.Components.StiText Text27;
		public Stimulsoft.Report.Components.StiReportTitleBand ReportTitleBand1;
		public Stimulsoft.Report.Components.StiText Text28;
		public Stimulsoft.Report.Components.StiText Text29;
		public Stimulsoft.Report.Components.StiText Text30;
		public Stimulsoft.Report.Components.StiText Text31;
		public Stimulsoft.Report.Components.StiText Text32;
		public Stimulsoft.Report.Components.StiText Text33;
		public Stimulsoft.Report.Components.StiText Text34;
		public Stimulsoft.Report.Components.StiText Text399;
		public Stimulsoft.Report.Components.StiText Text400;
		public Stimulsoft.Report.Components.StiText Text401;
		public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand1;
		/// <summary>
		/// Nineteen text fields follow HeaderBand1, one fewer than after HeaderBand4. Their
		/// suffixes run from Text41 to Text324 out of numeric order, with Text43 placed after
		/// Text58, so sorting by suffix does not reproduce this list.
		/// </summary>
		public Stimulsoft.Report.Components.StiHeaderBand HeaderBand1;
		public Stimulsoft.Report.Components.StiText Text41;
		public Stimulsoft.Report.Components.StiText Text42;
		public Stimulsoft.Report.Components.StiText Text44;
		public Stimulsoft.Report.Components.StiText Text45;
		public Stimulsoft.Report.Components.StiText Text46;
		public Stimulsoft.Report.Components.StiText Text47;
		public Stimulsoft.Report.Components.StiText Text48;
		public Stimulsoft.Report.Components.StiText Text50;
		public Stimulsoft.Report.Components.StiText Text52;
		public Stimulsoft.Report.Components.StiText Text54;
		public Stimulsoft.Report.Components.StiText Text56;
		public Stimulsoft.Report.Components.StiText Text58;
		public Stimulsoft.Report.Components.StiText Text43;
		public Stimulsoft.Report.Components.StiText Text319;
		public Stimulsoft.Report.Components.StiText Text320;
		public Stimulsoft.Report.Components.StiText Text321;
		public Stimulsoft.Report.Components.StiText Text322;
		public Stimulsoft.Report.Components.StiText Text323;
		public Stimulsoft.Report.Components.StiText Text324;
		public Stimulsoft.Report.Components.StiDataBand DataBand1;
		/// <summary>
		/// GroupFooterBand1 is followed by nine texts but only ten services. Six texts have one
		/// service each, Text74 has four, and Text37 and Text38 have none (6+4 = 10). Unlike the
		/// summing bands on MargenDetallado, it has no text with exactly two services.
		/// </summary>
		public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand1;
		public Stimulsoft.Report.Components.StiText Text72;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text72_Sum;
		public Stimulsoft.Report.Components.StiText Text73;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text73_Sum;
		public Stimulsoft.Report.Components.StiText Text75;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text75_Sum;
		public Stimulsoft.Report.Components.StiText Text76;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text76_Sum;
		public Stimulsoft.Report.Components.StiText Text77;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text77_Sum;
		public Stimulsoft.Report.Components.StiText Text78;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text78_Sum;
		public Stimulsoft.Report.Components.StiText Text37;
		public Stimulsoft.Report.Components.StiText Text74;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text74_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text74_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text74_Sum3;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text74_Sum4;
		public Stimulsoft.Report.Components.StiText Text38;
		/// <summary>
		/// FooterBand1 has eight texts and eleven services. Text148, Text149, Text151, Text152 and
		/// Text153 have one each, Text150 has four, Text154 has two and Text147 has none (5+4+2 =
		/// 11).
		/// </summary>
		public Stimulsoft.Report.Components.StiFooterBand FooterBand1;
		public Stimulsoft.Report.Components.StiText Text148;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text148_Sum;
		public Stimulsoft.Report.Components.StiText Text149;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text149_Sum;
		public Stimulsoft.Report.Components.StiText Text150;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text150_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text150_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text150_Sum3;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text150_Sum4;
		public Stimulsoft.Report.Components.StiText Text151;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text151_Sum;
		public Stimulsoft.Report.Components.StiText Text152;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text152_Sum;
		public Stimulsoft.Report.Components.StiText Text153;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text153_Sum;
		public Stimulsoft.Report.Components.StiText Text154;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text154_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text154_Sum2;
		public Stimulsoft.Report.Components.StiText Text147;
		public Stimulsoft.Report.Components.StiWatermark MargenFamilia_Watermark;
/// <summary>
/// MargenSubFamilia has two group headers and two group footers. GroupHeaderBand2 is followed by
/// two texts and GroupHeaderBand3 by none; the footers are GroupFooterBand2 and GroupFooterBand17.
/// Its page footer holds two plain texts and its title band ten, so the sums on this page all
/// appear after the two group footers and the footer.
/// </summary>
public Stimulsoft.Report.Components.StiPage MargenSubFamilia;
		public Stimulsoft.Report.Components.StiPageFooterBand PageFooterBand2;
		public Stimulsoft.Report.Components.StiText Text36;
		public Stimulsoft.Report.Components.StiText Text39;
		public Stimulsoft.Report.Components.StiReportTitleBand ReportTitleBand2;
		public Stimulsoft.Report.Components.StiText Text40;
		public Stimulsoft.Report.Components.StiText Text60;
		public Stimulsoft.Report.Components.StiText Text61;
		public Stimulsoft.Report.Components.StiText Text62;
		public Stimulsoft.Report.Components.StiText Text63;
		public Stimulsoft.Report.Components.StiText Text64;
		public Stimulsoft.Report.Components.StiText Text65;
		public Stimulsoft.Report.Components.StiText Text66;
		public Stimulsoft.Report.Components.StiText Text402;
		public Stimulsoft.Report.Components.StiText Text403;
		public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand2;
		public Stimulsoft.Report.Components.StiText Text67;
		public Stimulsoft.Report.Components.StiText Text315;
		public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand3;
		/// <summary>
		/// Twenty text fields follow HeaderBand2, the same count as after HeaderBand4. The run
		/// mixes Text71 and Text79, then Text80 to Text92 in sequence, then Text98 to Text106 with
		/// gaps.
		/// </summary>
		public Stimulsoft.Report.Components.StiHeaderBand HeaderBand2;
		public Stimulsoft.Report.Components.StiText Text71;
		public Stimulsoft.Report.Components.StiText Text79;
		public Stimulsoft.Report.Components.StiText Text80;
		public Stimulsoft.Report.Components.StiText Text81;
		public Stimulsoft.Report.Components.StiText Text82;
		public Stimulsoft.Report.Components.StiText Text83;
		public Stimulsoft.Report.Components.StiText Text84;
		public Stimulsoft.Report.Components.StiText Text85;
		public Stimulsoft.Report.Components.StiText Text86;
		public Stimulsoft.Report.Components.StiText Text87;
		public Stimulsoft.Report.Components.StiText Text88;
		public Stimulsoft.Report.Components.StiText Text89;
		public Stimulsoft.Report.Components.StiText Text90;
		public Stimulsoft.Report.Components.StiText Text91;
		public Stimulsoft.Report.Components.StiText Text92;
		public Stimulsoft.Report.Components.StiText Text98;
		public Stimulsoft.Report.Components.StiText Text101;
		public Stimulsoft.Report.Components.StiText Text102;
		public Stimulsoft.Report.Components.StiText Text104;
		public Stimulsoft.Report.Components.StiText Text106;
		public Stimulsoft.Report.Components.StiDataBand DataBand2;
		/// <summary>
		/// GroupFooterBand2 has nine texts and eleven services, in the pattern 1, 1, 4, 1, 1, 1, 2
		/// for Text122 through Text142. Text143 and Text145 come last with no service.
		/// </summary>
		public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand2;
		public Stimulsoft.Report.Components.StiText Text122;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text122_Sum;
		public Stimulsoft.Report.Components.StiText Text124;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text124_Sum;
		public Stimulsoft.Report.Components.StiText Text138;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text138_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text138_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text138_Sum3;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text138_Sum4;
		public Stimulsoft.Report.Components.StiText Text139;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text139_Sum;
		public Stimulsoft.Report.Components.StiText Text140;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text140_Sum;
		public Stimulsoft.Report.Components.StiText Text141;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text141_Sum;
		public Stimulsoft.Report.Components.StiText Text142;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text142_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text142_Sum2;
		public Stimulsoft.Report.Components.StiText Text143;
		public Stimulsoft.Report.Components.StiText Text145;
		/// <summary>
		/// GroupFooterBand17 has eight texts and ten services: Text405 to Text410 have one each,
		/// Text412 has four and Text404 has none. GroupHeaderBand17 is declared under the
		/// MargenVendedorVale page, so the shared number does not make those two bands a pair.
		/// </summary>
		public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand17;
		public Stimulsoft.Report.Components.StiText Text404;
		public Stimulsoft.Report.Components.StiText Text405;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text405_Sum;
		public Stimulsoft.Report.Components.StiText Text406;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text406_Sum;
		public Stimulsoft.Report.Components.StiText Text407;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text407_Sum;
		public Stimulsoft.Report.Components.StiText Text408;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text408_Sum;
		public Stimulsoft.Report.Components.StiText Text409;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text409_Sum;
		public Stimulsoft.Report.Components.StiText Text410;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text410_Sum;
		public Stimulsoft.Report.Components.StiText Text412;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text412_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text412_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text412_Sum3;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text412_Sum4;
		/// <summary>
		/// FooterBand2 repeats GroupFooterBand2's pattern of 1, 1, 4, 1, 1, 1, 2 services, eleven
		/// in total, over Text156 to Text162. Text155 is its one unsummed text, so this page
		/// declares 11 + 10 + 11 = 32 sum services.
		/// </summary>
		public Stimulsoft.Report.Components.StiFooterBand FooterBand2;
		public Stimulsoft.Report.Components.StiText Text156;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text156_Sum;
		public Stimulsoft.Report.Components.StiText Text157;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text157_Sum;
		public Stimulsoft.Report.Components.StiText Text158;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text158_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text158_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text158_Sum3;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text158_Sum4;
		public Stimulsoft.Report.Components.StiText Text159;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text159_Sum;
		public Stimulsoft.Report.Components.StiText Text160;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text160_Sum;
		public Stimulsoft.Report.Components.StiText Text161;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text161_Sum;
		public Stimulsoft.Report.Components.StiText Text162;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text162_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text162_Sum2;
		public Stimulsoft.Report.Components.StiText Text155;
		public Stimulsoft.Report.Components.StiWatermark MargenSubFamilia_Watermark;
/// <summary>
/// MargenArticulos has three group headers and three group footers (GroupFooterBand6, 7 and 8).
/// GroupHeaderBand4 and GroupHeaderBand8 are each followed by one text, and GroupHeaderBand9 by
/// none. Its page footer has two plain texts and its title band ten.
/// </summary>
public Stimulsoft.Report.Components.StiPage MargenArticulos;
		public Stimulsoft.Report.Components.StiPageFooterBand PageFooterBand3;
		public Stimulsoft.Report.Components.StiText Text225;
		public Stimulsoft.Report.Components.StiText Text226;
		public Stimulsoft.Report.Components.StiReportTitleBand ReportTitleBand3;
		public Stimulsoft.Report.Components.StiText Text163;
		public Stimulsoft.Report.Components.StiText Text164;
		public Stimulsoft.Report.Components.StiText Text165;
		public Stimulsoft.Report.Components.StiText Text166;
		public Stimulsoft.Report.Components.StiText Text167;
		public Stimulsoft.Report.Components.StiText Text168;
		public Stimulsoft.Report.Components.StiText Text169;
		public Stimulsoft.Report.Components.StiText Text170;
		public Stimulsoft.Report.Components.StiText Text398;
		public Stimulsoft.Report.Components.StiText Text314;
		public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand4;
		public Stimulsoft.Report.Components.StiText Text171;
		public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand8;
		public Stimulsoft.Report.Components.StiText Text172;
		public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand9;
		/// <summary>
		/// Eighteen text fields, Text182 to Text199 in unbroken sequence, follow HeaderBand3. One
		/// more summed text, Text271, comes after them and before DataBand3.
		/// </summary>
		public Stimulsoft.Report.Components.StiHeaderBand HeaderBand3;
		public Stimulsoft.Report.Components.StiText Text182;
		public Stimulsoft.Report.Components.StiText Text183;
		public Stimulsoft.Report.Components.StiText Text184;
		public Stimulsoft.Report.Components.StiText Text185;
		public Stimulsoft.Report.Components.StiText Text186;
		public Stimulsoft.Report.Components.StiText Text187;
		public Stimulsoft.Report.Components.StiText Text188;
		public Stimulsoft.Report.Components.StiText Text189;
		public Stimulsoft.Report.Components.StiText Text190;
		public Stimulsoft.Report.Components.StiText Text191;
		public Stimulsoft.Report.Components.StiText Text192;
		public Stimulsoft.Report.Components.StiText Text193;
		public Stimulsoft.Report.Components.StiText Text194;
		public Stimulsoft.Report.Components.StiText Text195;
		public Stimulsoft.Report.Components.StiText Text196;
		public Stimulsoft.Report.Components.StiText Text197;
		public Stimulsoft.Report.Components.StiText Text198;
		public Stimulsoft.Report.Components.StiText Text199;
		/// <summary>
		/// Text271 is the only text in this page's column-header run with sum services beside it,
		/// three of them. Every other service on this page follows a footer band, so the page
		/// declares 3 + 10 + 10 + 11 + 10 = 44 services.
		/// </summary>
		public Stimulsoft.Report.Components.StiText Text271;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text271_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text271_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text271_Sum3;
		public Stimulsoft.Report.Components.StiDataBand DataBand3;
		/// <summary>
		/// GroupFooterBand6 has ten texts and ten services, and more unsummed texts than any other
		/// band on this page. Text289, Text290 and Text173 have no service, Text181 has four, and
		/// six others have one each.
		/// </summary>
		public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand6;
		public Stimulsoft.Report.Components.StiText Text176;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text176_Sum;
		public Stimulsoft.Report.Components.StiText Text179;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text179_Sum;
		public Stimulsoft.Report.Components.StiText Text180;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text180_Sum;
		public Stimulsoft.Report.Components.StiText Text181;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text181_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text181_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text181_Sum3;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text181_Sum4;
		public Stimulsoft.Report.Components.StiText Text289;
		public Stimulsoft.Report.Components.StiText Text290;
		public Stimulsoft.Report.Components.StiText Text291;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text291_Sum;
		public Stimulsoft.Report.Components.StiText Text302;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text302_Sum;
		public Stimulsoft.Report.Components.StiText Text312;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text312_Sum;
		public Stimulsoft.Report.Components.StiText Text173;
		/// <summary>
		/// GroupFooterBand7 has eight texts: Text200 with no service, six texts with one each
		/// (Text201, 202, 204, 205, 206 and 207) and Text211 with four, for ten services.
		/// </summary>
		public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand7;
		public Stimulsoft.Report.Components.StiText Text200;
		public Stimulsoft.Report.Components.StiText Text201;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text201_Sum;
		public Stimulsoft.Report.Components.StiText Text202;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text202_Sum;
		public Stimulsoft.Report.Components.StiText Text204;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text204_Sum;
		public Stimulsoft.Report.Components.StiText Text205;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text205_Sum;
		public Stimulsoft.Report.Components.StiText Text206;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text206_Sum;
		public Stimulsoft.Report.Components.StiText Text207;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text207_Sum;
		public Stimulsoft.Report.Components.StiText Text211;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text211_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text211_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text211_Sum3;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text211_Sum4;
		/// <summary>
		/// GroupFooterBand8 is the only band on this page with two texts that each have more than
		/// one service: Text215 has two and Text232 has four. With five single services, that gives
		/// eleven services over eight texts.
		/// </summary>
		public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand8;
		public Stimulsoft.Report.Components.StiText Text208;
		public Stimulsoft.Report.Components.StiText Text209;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text209_Sum;
		public Stimulsoft.Report.Components.StiText Text210;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text210_Sum;
		public Stimulsoft.Report.Components.StiText Text212;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text212_Sum;
		public Stimulsoft.Report.Components.StiText Text213;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text213_Sum;
		public Stimulsoft.Report.Components.StiText Text214;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text214_Sum;
		public Stimulsoft.Report.Components.StiText Text215;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text215_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text215_Sum2;
		public Stimulsoft.Report.Components.StiText Text232;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text232_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text232_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text232_Sum3;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text232_Sum4;
		/// <summary>
		/// FooterBand3 has eight texts: Text217 with no service, Text218 to Text224 (without
		/// Text220) with one each, and Text292 with four, for ten services.
		/// </summary>
		public Stimulsoft.Report.Components.StiFooterBand FooterBand3;
		public Stimulsoft.Report.Components.StiText Text217;
		public Stimulsoft.Report.Components.StiText Text218;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text218_Sum;
		public Stimulsoft.Report.Components.StiText Text219;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text219_Sum;
		public Stimulsoft.Report.Components.StiText Text221;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text221_Sum;
		public Stimulsoft.Report.Components.StiText Text222;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text222_Sum;
		public Stimulsoft.Report.Components.StiText Text223;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text223_Sum;
		public Stimulsoft.Report.Components.StiText Text224;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text224_Sum;
		public Stimulsoft.Report.Components.StiText Text292;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text292_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text292_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text292_Sum3;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text292_Sum4;
		public Stimulsoft.Report.Components.StiWatermark MargenArticulos_Watermark;
/// <summary>
/// MargenVendedor and MargenVendedorVale are declared with the same shape, field for field. Each
/// has a page footer with two plain and two summed texts, a seven-text title, four group headers,
/// an eighteen-text column header, a data band, four group footers and a footer. On these two pages
/// no text has more than three sum services, while the other four pages go up to four.
/// </summary>
public Stimulsoft.Report.Components.StiPage MargenVendedor;
		/// <summary>
		/// PageFooterBand5 is the first page footer followed by sum services. After Text227 and
		/// Text228 come Text301 with three services and Text243 with one.
		/// </summary>
		public Stimulsoft.Report.Components.StiPageFooterBand PageFooterBand5;
		public Stimulsoft.Report.Components.StiText Text227;
		public Stimulsoft.Report.Components.StiText Text228;
		public Stimulsoft.Report.Components.StiText Text301;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text301_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text301_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text301_Sum3;
		public Stimulsoft.Report.Components.StiText Text243;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text243_Sum;
		public Stimulsoft.Report.Components.StiReportTitleBand ReportTitleBand5;
		public Stimulsoft.Report.Components.StiText Text229;
		public Stimulsoft.Report.Components.StiText Text230;
		public Stimulsoft.Report.Components.StiText Text231;
		public Stimulsoft.Report.Components.StiText Text233;
		public Stimulsoft.Report.Components.StiText Text234;
		public Stimulsoft.Report.Components.StiText Text235;
		public Stimulsoft.Report.Components.StiText Text236;
		/// <summary>
		/// The four group headers are declared in the order 13, 10, 11, 12. The first three are
		/// each followed by one text. Only GroupHeaderBand12 here and GroupHeaderBand17 on
		/// MargenVendedorVale have sum services declared after a group header.
		/// </summary>
		public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand13;
		public Stimulsoft.Report.Components.StiText Text306;
		public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand10;
		public Stimulsoft.Report.Components.StiText Text238;
		public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand11;
		public Stimulsoft.Report.Components.StiText Text239;
		public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand12;
		public Stimulsoft.Report.Components.StiText Text240;
		public Stimulsoft.Report.Components.StiText Text242;
		public Stimulsoft.Report.Components.StiText Text241;
		/// <summary>
		/// After GroupHeaderBand12's three plain texts (Text240, Text242 and Text241) come nine
		/// summed texts with sixteen services: Text216, 245, 246 and 247 with one each, Text248
		/// with two, Text244 with one, and Text249, 237 and 174 with three each (1+1+1+1+2+1+3+3+3
		/// = 16).
		/// </summary>
		public Stimulsoft.Report.Components.StiText Text216;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text216_Sum;
		public Stimulsoft.Report.Components.StiText Text245;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text245_Sum;
		public Stimulsoft.Report.Components.StiText Text246;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text246_Sum;
		public Stimulsoft.Report.Components.StiText Text247;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text247_Sum;
		public Stimulsoft.Report.Components.StiText Text248;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text248_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text248_Sum2;
		public Stimulsoft.Report.Components.StiText Text244;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text244_Sum;
		public Stimulsoft.Report.Components.StiText Text249;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text249_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text249_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text249_Sum3;
		public Stimulsoft.Report.Components.StiText Text237;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text237_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text237_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text237_Sum3;
		public Stimulsoft.Report.Components.StiText Text174;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text174_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text174_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text174_Sum3;
		/// <summary>
		/// Eighteen text fields, Text250 to Text267 in sequence, follow HeaderBand5; the same count
		/// follows HeaderBand3 and HeaderBand6.
		/// </summary>
		public Stimulsoft.Report.Components.StiHeaderBand HeaderBand5;
		public Stimulsoft.Report.Components.StiText Text250;
		public Stimulsoft.Report.Components.StiText Text251;
		public Stimulsoft.Report.Components.StiText Text252;
		public Stimulsoft.Report.Components.StiText Text253;
		public Stimulsoft.Report.Components.StiText Text254;
		public Stimulsoft.Report.Components.StiText Text255;
		public Stimulsoft.Report.Components.StiText Text256;
		public Stimulsoft.Report.Components.StiText Text257;
		public Stimulsoft.Report.Components.StiText Text258;
		public Stimulsoft.Report.Components.StiText Text259;
		public Stimulsoft.Report.Components.StiText Text260;
		public Stimulsoft.Report.Components.StiText Text261;
		public Stimulsoft.Report.Components.StiText Text262;
		public Stimulsoft.Report.Components.StiText Text263;
		public Stimulsoft.Report.Components.StiText Text264;
		public Stimulsoft.Report.Components.StiText Text265;
		public Stimulsoft.Report.Components.StiText Text266;
		public Stimulsoft.Report.Components.StiText Text267;
		public Stimulsoft.Report.Components.StiDataBand DataBand5;
		/// <summary>
		/// GroupFooterBand9 is declared directly before GroupFooterBand10 with nothing between
		/// them. Of this page's four group footers, only 10, 11 and 12 have texts after them.
		/// </summary>
		public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand9;
		/// <summary>
		/// GroupFooterBand10 has nine texts and thirteen services. Text268 has none, five texts
		/// have one each, Text275 has two, and Text177 and Text175 have three each (5+2+3+3 = 13).
		/// </summary>
		public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand10;
		public Stimulsoft.Report.Components.StiText Text268;
		public Stimulsoft.Report.Components.StiText Text269;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text269_Sum;
		public Stimulsoft.Report.Components.StiText Text270;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text270_Sum;
		public Stimulsoft.Report.Components.StiText Text272;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text272_Sum;
		public Stimulsoft.Report.Components.StiText Text273;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text273_Sum;
		public Stimulsoft.Report.Components.StiText Text274;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text274_Sum;
		public Stimulsoft.Report.Components.StiText Text275;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text275_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text275_Sum2;
		public Stimulsoft.Report.Components.StiText Text177;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text177_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text177_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text177_Sum3;
		public Stimulsoft.Report.Components.StiText Text175;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text175_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text175_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text175_Sum3;
		/// <summary>
		/// GroupFooterBand11 has the same shape as GroupFooterBand10, nine texts and thirteen
		/// services. Text276 has none, five texts have one each, Text283 has two, and Text35 and
		/// Text288 have three each. Text35 shows again that low suffixes are not tied to any one
		/// page.
		/// </summary>
		public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand11;
		public Stimulsoft.Report.Components.StiText Text276;
		public Stimulsoft.Report.Components.StiText Text277;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text277_Sum;
		public Stimulsoft.Report.Components.StiText Text278;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text278_Sum;
		public Stimulsoft.Report.Components.StiText Text280;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text280_Sum;
		public Stimulsoft.Report.Components.StiText Text281;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text281_Sum;
		public Stimulsoft.Report.Components.StiText Text282;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text282_Sum;
		public Stimulsoft.Report.Components.StiText Text283;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text283_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text283_Sum2;
		public Stimulsoft.Report.Components.StiText Text35;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text35_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text35_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text35_Sum3;
		public Stimulsoft.Report.Components.StiText Text288;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text288_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text288_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text288_Sum3;
		/// <summary>
		/// GroupFooterBand12 also totals nine texts and thirteen services, in a different order.
		/// After Text284 (no service) and three single-service texts, Text299 has two, then Text296
		/// and Text298 have one each, and Text295 and Text300 have three (3+2+1+1+3+3 = 13).
		/// </summary>
		public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand12;
		public Stimulsoft.Report.Components.StiText Text284;
		public Stimulsoft.Report.Components.StiText Text293;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text293_Sum;
		public Stimulsoft.Report.Components.StiText Text294;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text294_Sum;
		public Stimulsoft.Report.Components.StiText Text297;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text297_Sum;
		public Stimulsoft.Report.Components.StiText Text299;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text299_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text299_Sum2;
		public Stimulsoft.Report.Components.StiText Text296;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text296_Sum;
		public Stimulsoft.Report.Components.StiText Text298;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text298_Sum;
		public Stimulsoft.Report.Components.StiText Text295;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text295_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text295_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text295_Sum3;
		public Stimulsoft.Report.Components.StiText Text300;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text300_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text300_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text300_Sum3;
		/// <summary>
		/// FooterBand5 closes this page with nine texts and thirteen services: Text303 with none,
		/// five texts with one, Text310 with two, and Text311 and Text313 with three. The page
		/// declares 4 + 16 + 13 × 4 = 72 sum services in all.
		/// </summary>
		public Stimulsoft.Report.Components.StiFooterBand FooterBand5;
		public Stimulsoft.Report.Components.StiText Text303;
		public Stimulsoft.Report.Components.StiText Text304;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text304_Sum;
		public Stimulsoft.Report.Components.StiText Text305;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text305_Sum;
		public Stimulsoft.Report.Components.StiText Text307;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text307_Sum;
		public Stimulsoft.Report.Components.StiText Text308;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text308_Sum;
		public Stimulsoft.Report.Components.StiText Text309;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text309_Sum;
		public Stimulsoft.Report.Components.StiText Text310;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text310_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text310_Sum2;
		public Stimulsoft.Report.Components.StiText Text311;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text311_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text311_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text311_Sum3;
		public Stimulsoft.Report.Components.StiText Text313;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text313_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text313_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text313_Sum3;
		public Stimulsoft.Report.Components.StiWatermark MargenVendedor_Watermark;
/// <summary>
/// Every band field on MargenVendedorVale has a counterpart on MargenVendedor with the same number
/// of texts and services in the same pattern. For example, PageFooterBand6's Text57 (three
/// services) and Text51 (one) match Text301 and Text243. Both pages total 72 services, so their
/// field lists can be compared line by line.
/// </summary>
public Stimulsoft.Report.Components.StiPage MargenVendedorVale;
		public Stimulsoft.Report.Components.StiPageFooterBand PageFooterBand6;
		public Stimulsoft.Report.Components.StiText Text53;
		public Stimulsoft.Report.Components.StiText Text55;
		public Stimulsoft.Report.Components.StiText Text57;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text57_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text57_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text57_Sum3;
		public Stimulsoft.Report.Components.StiText Text51;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text51_Sum;
		public Stimulsoft.Report.Components.StiReportTitleBand ReportTitleBand6;
		public Stimulsoft.Report.Components.StiText Text59;
		public Stimulsoft.Report.Components.StiText Text317;
		public Stimulsoft.Report.Components.StiText Text318;
		public Stimulsoft.Report.Components.StiText Text325;
		public Stimulsoft.Report.Components.StiText Text326;
		public Stimulsoft.Report.Components.StiText Text327;
		public Stimulsoft.Report.Components.StiText Text328;
		/// <summary>
		/// Unlike MargenVendedor's headers, declared 13, 10, 11, 12, these four are declared in
		/// ascending order 14, 15, 16, 17. GroupHeaderBand17 is followed by Text332 to Text334 and
		/// then nine summed texts with the same sixteen-service pattern as after GroupHeaderBand12.
		/// </summary>
		public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand14;
		public Stimulsoft.Report.Components.StiText Text329;
		public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand15;
		public Stimulsoft.Report.Components.StiText Text330;
		public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand16;
		public Stimulsoft.Report.Components.StiText Text331;
		public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand17;
		public Stimulsoft.Report.Components.StiText Text332;
		public Stimulsoft.Report.Components.StiText Text333;
		public Stimulsoft.Report.Components.StiText Text334;
		public Stimulsoft.Report.Components.StiText Text335;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text335_Sum;
		public Stimulsoft.Report.Components.StiText Text336;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text336_Sum;
		public Stimulsoft.Report.Components.StiText Text337;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text337_Sum;
		public Stimulsoft.Report.Components.StiText Text338;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text338_Sum;
		public Stimulsoft.Report.Components.StiText Text339;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text339_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text339_Sum2;
		public Stimulsoft.Report.Components.StiText Text340;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text340_Sum;
		public Stimulsoft.Report.Components.StiText Text341;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text341_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text341_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text341_Sum3;
		public Stimulsoft.Report.Components.StiText Text342;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text342_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text342_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text342_Sum3;
		public Stimulsoft.Report.Components.StiText Text343;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text343_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text343_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text343_Sum3;
		/// <summary>
		/// Eighteen text fields, Text344 to Text361 in sequence, follow HeaderBand6, matching
		/// HeaderBand5's eighteen.
		/// </summary>
		public Stimulsoft.Report.Components.StiHeaderBand HeaderBand6;
		public Stimulsoft.Report.Components.StiText Text344;
		public Stimulsoft.Report.Components.StiText Text345;
		public Stimulsoft.Report.Components.StiText Text346;
		public Stimulsoft.Report.Components.StiText Text347;
		public Stimulsoft.Report.Components.StiText Text348;
		public Stimulsoft.Report.Components.StiText Text349;
		public Stimulsoft.Report.Components.StiText Text350;
		public Stimulsoft.Report.Components.StiText Text351;
		public Stimulsoft.Report.Components.StiText Text352;
		public Stimulsoft.Report.Components.StiText Text353;
		public Stimulsoft.Report.Components.StiText Text354;
		public Stimulsoft.Report.Components.StiText Text355;
		public Stimulsoft.Report.Components.StiText Text356;
		public Stimulsoft.Report.Components.StiText Text357;
		public Stimulsoft.Report.Components.StiText Text358;
		public Stimulsoft.Report.Components.StiText Text359;
		public Stimulsoft.Report.Components.StiText Text360;
		public Stimulsoft.Report.Components.StiText Text361;
		public Stimulsoft.Report.Components.StiDataBand DataBand6;
		public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand13;
		/// <summary>
		/// GroupFooterBand13 is declared with nothing after it, as GroupFooterBand9 is.
		/// GroupFooterBand14, 15 and 16 each hold nine texts and thirteen services, matching
		/// GroupFooterBand10, 11 and 12 in the same order.
		/// </summary>
		public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand14;
		public Stimulsoft.Report.Components.StiText Text362;
		public Stimulsoft.Report.Components.StiText Text363;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text363_Sum;
		public Stimulsoft.Report.Components.StiText Text364;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text364_Sum;
		public Stimulsoft.Report.Components.StiText Text365;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text365_Sum;
		public Stimulsoft.Report.Components.StiText Text366;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text366_Sum;
		public Stimulsoft.Report.Components.StiText Text367;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text367_Sum;
		public Stimulsoft.Report.Components.StiText Text368;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text368_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text368_Sum2;
		public Stimulsoft.Report.Components.StiText Text369;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text369_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text369_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text369_Sum3;
		public Stimulsoft.Report.Components.StiText Text370;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text370_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text370_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text370_Sum3;
		public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand15;
		public Stimulsoft.Report.Components.StiText Text371;
		public Stimulsoft.Report.Components.StiText Text372;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text372_Sum;
		public Stimulsoft.Report.Components.StiText Text373;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text373_Sum;
		public Stimulsoft.Report.Components.StiText Text374;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text374_Sum;
		public Stimulsoft.Report.Components.StiText Text375;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text375_Sum;
		public Stimulsoft.Report.Components.StiText Text376;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text376_Sum;
		public Stimulsoft.Report.Components.StiText Text377;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text377_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text377_Sum2;
		public Stimulsoft.Report.Components.StiText Text378;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text378_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text378_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text378_Sum3;
		public Stimulsoft.Report.Components.StiText Text379;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text379_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text379_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text379_Sum3;
		public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand16;
		public Stimulsoft.Report.Components.StiText Text380;
		public Stimulsoft.Report.Components.StiText Text381;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text381_Sum;
		public Stimulsoft.Report.Components.StiText Text382;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text382_Sum;
		public Stimulsoft.Report.Components.StiText Text383;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text383_Sum;
		public Stimulsoft.Report.Components.StiText Text384;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text384_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text384_Sum2;
		public Stimulsoft.Report.Components.StiText Text385;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text385_Sum;
		public Stimulsoft.Report.Components.StiText Text386;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text386_Sum;
		public Stimulsoft.Report.Components.StiText Text387;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text387_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text387_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text387_Sum3;
		public Stimulsoft.Report.Components.StiText Text388;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text388_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text388_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text388_Sum3;
		/// <summary>
		/// FooterBand6 mirrors FooterBand5: Text389 with no service, Text390 to Text394 with one
		/// each, Text395 with two, and Text396 and Text397 with three each, thirteen in total.
		/// </summary>
		public Stimulsoft.Report.Components.StiFooterBand FooterBand6;
		public Stimulsoft.Report.Components.StiText Text389;
		public Stimulsoft.Report.Components.StiText Text390;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text390_Sum;
		public Stimulsoft.Report.Components.StiText Text391;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text391_Sum;
		public Stimulsoft.Report.Components.StiText Text392;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text392_Sum;
		public Stimulsoft.Report.Components.StiText Text393;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text393_Sum;
		public Stimulsoft.Report.Components.StiText Text394;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text394_Sum;
		public Stimulsoft.Report.Components.StiText Text395;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text395_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text395_Sum2;
		public Stimulsoft.Report.Components.StiText Text396;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text396_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text396_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text396_Sum3;
		public Stimulsoft.Report.Components.StiText Text397;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text397_Sum1;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text397_Sum2;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text397_Sum3;
		/// <summary>
		/// MargenVendedorVale_Watermark is the last page-related field. Everything after it belongs
		/// to the report as a whole, not to any one of the six pages.
		/// </summary>
		public Stimulsoft.Report.Components.StiWatermark MargenVendedorVale_Watermark;
/// <summary>
/// Report_PrinterSettings is the only StiPrinterSettings field and is declared after all six pages.
/// Like every field here it is null until assigned, so reading a member through it before then
/// throws NullReferenceException.
/// </summary>
public Stimulsoft.Report.Print.StiPrinterSettings Report_PrinterSettings;
		/// <summary>
		/// Eleven StiStyle fields fall into four families: two Title, four Header, three Data and
		/// two Footer. Nothing in this class links a style to a component. A style field is only a
		/// reference, so assigning a new StiStyle to it does not change any component that already
		/// holds the old object.
		/// </summary>
		public Stimulsoft.Report.StiStyle StyleTitle1;
		public Stimulsoft.Report.StiStyle StyleTitle2;
		public Stimulsoft.Report.StiStyle StyleHeader1;
		public Stimulsoft.Report.StiStyle StyleHeader2;
		public Stimulsoft.Report.StiStyle StyleHeader3;
		public Stimulsoft.Report.StiStyle StyleHeader4;
		public Stimulsoft.Report.StiStyle StyleData1;
		public Stimulsoft.Report.StiStyle StyleData2;
		public Stimulsoft.Report.StiStyle StyleData3;
		public Stimulsoft.Report.StiStyle StyleFooter1;
		public Stimulsoft.Report.StiStyle StyleFooter2;
		/// <summary>
		/// StyleCrossTab is declared with StiCrossTabStyle, a different type from the eleven
		/// StiStyle fields above. None of the six pages declares a cross-tab component field.
		/// </summary>
		public Stimulsoft.Report.StiCrossTabStyle StyleCrossTab;
		/// <summary>
		/// Nine data-source fields close the class. Each is typed by a name qualified with Report,
		/// which C# resolves as a type nested in this class. Each field name equals its type name
		/// without the DataSource suffix; for example, field sp_Registro_Sel has type
		/// Report.sp_Registro_SelDataSource.
		/// </summary>
		public Report.sp_Registro_SelDataSource sp_Registro_Sel;
		public Report.DatosSucursalDataSource DatosSucursal;
		public Report.conCtacteDataSource conCtacte;
				/// <summary>
				/// Field names here mix leading case (conCtacte, ConAnalisis, datosfiltro). C#
				/// identifiers are case-sensitive, so references to these fields must match each
				/// name's exact casing.
				/// </summary>
				public Report.priSucursalesDataSource priSucursales;
		public Report.venVendedoresDataSource venVendedores;
		public Report.ConAnalisisDataSource ConAnalisis;
		public Report.ConUnidadNegocioDataSource ConUnidadNegocio;
		public Report.datosfiltroDataSource datosfiltro;
		/// <summary>
		/// sp_venMargenVentas, the last field, is null until assigned like the other eight sources.
		/// These declarations do not tie any data source to a page or data band, so which source
		/// feeds each band is not set here.
		/// </summary>
		public Report.sp_venMargenVentasDataSource sp_venMargenVentas;
	}
}
#pragma warning restore 1591
