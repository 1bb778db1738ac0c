// Stand-in for Stimulsoft.Report.Components.TextFormats: the format services the texts apply to values.
using System;
using System.Globalization;

namespace Stimulsoft.Report.Components.TextFormats
{
    public abstract class StiFormatService
    {
        public virtual string Format(object value) { return Convert.ToString(value, CultureInfo.CurrentCulture); }
    }

    public class StiGeneralFormatService : StiFormatService { }

    public class StiNumberFormatService : StiFormatService
    {
        private readonly NumberFormatInfo info;
        private readonly int decimalDigits;
        private readonly string nullDisplay;

        /// <summary>
        /// The useLocalSetting argument is ignored in this stub, so the given separators and group
        /// size are always used; in Stimulsoft, setting it takes these from the current culture
        /// instead.
        /// </summary>
        public StiNumberFormatService(int negativePattern, string decimalSeparator, int decimalDigits, string groupSeparator,
            int groupSize, bool useGroupSeparator, bool useLocalSetting, string nullDisplay)
        {
            info = new NumberFormatInfo
            {
                NumberNegativePattern = negativePattern,
                NumberDecimalSeparator = decimalSeparator,
                NumberGroupSeparator = useGroupSeparator ? groupSeparator : "",
                NumberGroupSizes = new[] { groupSize },
            };
            this.decimalDigits = decimalDigits;
            this.nullDisplay = nullDisplay;
        }

        public override string Format(object value)
        {
            if (value == null || value is DBNull) return nullDisplay;
            try { return Convert.ToDecimal(value, CultureInfo.CurrentCulture).ToString("N" + decimalDigits, info); }
            catch (FormatException) { return value.ToString(); }
        }
    }

    public class StiCurrencyFormatService : StiFormatService
    {
        private readonly NumberFormatInfo info;
        private readonly int decimalDigits;
        private readonly string nullDisplay;

        /// <summary>
        /// As in the number service, useLocalSetting is ignored here, whereas Stimulsoft then uses
        /// the current culture's currency settings.
        /// </summary>
        public StiCurrencyFormatService(int positivePattern, int negativePattern, string decimalSeparator, int decimalDigits,
            string groupSeparator, int groupSize, string symbol, bool useGroupSeparator, bool useLocalSetting, string nullDisplay)
        {
            info = new NumberFormatInfo
            {
                CurrencyPositivePattern = positivePattern,
                CurrencyNegativePattern = negativePattern,
                CurrencyDecimalSeparator = decimalSeparator,
                CurrencyGroupSeparator = useGroupSeparator ? groupSeparator : "",
                CurrencyGroupSizes = new[] { groupSize },
                CurrencySymbol = symbol,
            };
            this.decimalDigits = decimalDigits;
            this.nullDisplay = nullDisplay;
        }

        public override string Format(object value)
        {
            if (value == null || value is DBNull) return nullDisplay;
            try { return Convert.ToDecimal(value, CultureInfo.CurrentCulture).ToString("C" + decimalDigits, info); }
            catch (FormatException) { return value.ToString(); }
        }
    }

    /// <summary>Date, time and custom formats: a .NET format string applied to the value.</summary>
    public class StiCustomFormatService : StiFormatService
    {
        private readonly string format;
        private readonly string nullDisplay;
        public StiCustomFormatService(string format) : this(format, "") { }
        protected StiCustomFormatService(string format, string nullDisplay) { this.format = format; this.nullDisplay = nullDisplay; }

        public override string Format(object value)
        {
            if (value == null || value is DBNull) return nullDisplay;
            return string.Format(CultureInfo.CurrentCulture, "{0:" + format + "}", value);
        }
    }

    public class StiDateFormatService : StiCustomFormatService
    {
        public StiDateFormatService(string format, string nullDisplay) : base(format, nullDisplay) { }
    }

    public class StiTimeFormatService : StiCustomFormatService
    {
        public StiTimeFormatService(string format) : base(format, "") { }
    }
}
