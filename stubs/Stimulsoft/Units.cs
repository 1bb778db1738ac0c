// Stand-in for Stimulsoft.Report.Units: converts sizes between a report unit and hundredths of an inch.
namespace Stimulsoft.Report.Units
{
    public class StiUnit
    {
        private readonly double hundredthsOfInch;
        private StiUnit(StiReportUnitType unit, double hundredthsOfInch) { Unit = unit; this.hundredthsOfInch = hundredthsOfInch; }
        internal StiReportUnitType Unit { get; }

        public static StiUnit GetUnitFromReportUnit(StiReportUnitType unit)
        {
            return new StiUnit(unit, StiPagePainter.PointsPerUnit(unit) * 100 / 72);
        }

        public double ConvertToHInches(double value) { return value * hundredthsOfInch; }
        public double ConvertFromHInches(double value) { return value / hundredthsOfInch; }
    }
}
