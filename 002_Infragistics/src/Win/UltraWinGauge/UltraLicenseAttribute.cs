/*
 * Declares a class-level licensing attribute that reports which product bundles the gauge
 * component is licensed with. A static constructor builds a fixed table of product entries once,
 * using a hard-coded version string, and stores it in a static field. Every instance's
 * GetLicensedWithProducts returns that same shared array.
 */
namespace Infragistics.Win.UltraWinGauge
{
    using System;
    using Infragistics.Shared;

    /// <summary>
    /// Only classes can carry this attribute, and the component name is passed straight to the base
    /// type.
    /// </summary>
    [AttributeUsage(AttributeTargets.Class)]
    internal sealed class UltraLicenseAttribute : UltraLicenseBaseAttribute
    {
        internal UltraLicenseAttribute(string componentName) : base(componentName)
        {
        }

        /// <summary>
        /// Returns the shared static array itself rather than a copy, so every caller sees the same
        /// fourteen entries and any change to an element shows up for all callers.
        /// </summary>
        public override UltraProductInfoBase[] GetLicensedWithProducts()
        {
            return UltraLicenseAttribute.products;
        }

        #region Static

        /// <summary>
        /// Runs once, before the type is first used, which is the only place the readonly static
        /// field can be assigned.
        /// </summary>
        static UltraLicenseAttribute()
        {
            Version version = new Version("8.1.20081.1000");

            // Casting to byte keeps only the low eight bits of each version part; for 8 and 1 the
            // values stay unchanged.
            byte majorVersion = (byte)version.Major;
            byte minorVersion = (byte)version.Minor;

            // With version 8.1 this is 8 * 3 + 1 - 19 = 6, and the "00" format pads it to "06", so
            // the suffixed codes below become "9106", "9206", "9306" and "9506".
            int japaneseNas =  (majorVersion * 3) + minorVersion - 19;
            string japaneseNasSuffix = japaneseNas.ToString("00");

            ProductType productType = ProductType.Professional;

            // Entries come in pairs that share a product name and code but use different registry
            // paths and GUIDs. All entries pass the same product type and version bytes.
            UltraProductInfoBase[] products = new UltraProductInfoBase[14]
            {
                new UltraProductInfo( "NetAdvantage Enterprise", @"Infragistics\NetAdvantage\CLR2x","5204", new Guid("{B61E6CFB-CDE6-4E42-9164-0FBCBAA8A7A9}")  , true, productType, majorVersion, minorVersion),
                new UltraProductInfo( "NetAdvantage Enterprise", @"Infragistics\NetAdvantage\CLR3x","5204", new Guid("{0D4F3CEC-1B84-4990-990B-8A4B8159A8B5}")  , true, productType, majorVersion, minorVersion),

                new UltraProductInfo( "NetAdvantage Enterprise", @"Infragistics\NetAdvantage\CLR2x","91" + japaneseNasSuffix, new Guid("{B61E6CFB-CDE6-4E42-9164-0FBCBAA8A7A9}"), true, productType, majorVersion, minorVersion),
                new UltraProductInfo( "NetAdvantage Enterprise", @"Infragistics\NetAdvantage\CLR3x","91" + japaneseNasSuffix, new Guid("{0D4F3CEC-1B84-4990-990B-8A4B8159A8B5}"), true, productType, majorVersion, minorVersion),

                new UltraProductInfo( "NetAdvantage .Net Platform", @"Infragistics\NetAdvantage\Net\CLR2x", "5304", new Guid("{FCF31B8B-A325-4C88-9D25-889697B7902C}"), true, productType, majorVersion, minorVersion),
                new UltraProductInfo( "NetAdvantage .Net Platform", @"Infragistics\NetAdvantage\Net\CLR3x", "5304", new Guid("{5DEBFEDC-01EA-40c5-8E82-1BC473248E95}"), true, productType, majorVersion, minorVersion),

                new UltraProductInfo( "NetAdvantage for .Net Platform", @"Infragistics\NetAdvantage\Net\CLR2x","92" + japaneseNasSuffix, new Guid("{FCF31B8B-A325-4C88-9D25-889697B7902C}"), true, productType, majorVersion, minorVersion),
                new UltraProductInfo( "NetAdvantage for .Net Platform", @"Infragistics\NetAdvantage\Net\CLR3x","92" + japaneseNasSuffix, new Guid("{5DEBFEDC-01EA-40c5-8E82-1BC473248E95}"), true, productType, majorVersion, minorVersion),

                new UltraProductInfo( "NetAdvantage for .Net (Full)", @"Infragistics\NetAdvantage\Net\Full\CLR2x", "5404", new Guid("{65FF9BF3-D092-44AE-8DF9-7538186926DD}"), true, productType, majorVersion, minorVersion),
                new UltraProductInfo( "NetAdvantage for .Net (Full)", @"Infragistics\NetAdvantage\Net\Full\CLR3x", "5404", new Guid("{99BEC9DA-FA15-4a26-8095-EC3CF1DEFA2A}"), true, productType, majorVersion, minorVersion),

                new UltraProductInfo( "NetAdvantage for .Net (Full)", @"Infragistics\NetAdvantage\Net\Full\CLR2x","93" + japaneseNasSuffix, new Guid("{65FF9BF3-D092-44AE-8DF9-7538186926DD}"), true, productType, majorVersion, minorVersion),
                new UltraProductInfo( "NetAdvantage for .Net (Full)", @"Infragistics\NetAdvantage\Net\Full\CLR3x","93" + japaneseNasSuffix, new Guid("{99BEC9DA-FA15-4a26-8095-EC3CF1DEFA2A}"), true, productType, majorVersion, minorVersion),

                new UltraProductInfo( "NetAdvantage For Win Forms", @"Infragistics\NetAdvantage\Net\Full\WinForms\CLR2x","95" + japaneseNasSuffix, new Guid("{EC1C0DCF-1A52-4AE9-9CDC-CB3A9501AFDD}"), true, productType, majorVersion, minorVersion),
                new UltraProductInfo( "NetAdvantage For Win Forms", @"Infragistics\NetAdvantage\Net\Full\WinForms\CLR3x","95" + japaneseNasSuffix, new Guid("{1F5E9CDC-67B7-456c-AF35-9D79D498BA0A}"), true, productType, majorVersion, minorVersion),
            };

            UltraLicenseAttribute.products = products;
        }

        /// <summary>
        /// Shared by all instances and never reassigned after the static constructor finishes.
        /// </summary>
        static readonly Infragistics.Shared.UltraProductInfoBase[] products;

        private const string JapaneseNasSuffix = "04";

        #endregion //Static

    }
}
