// Stand-in for Infragistics.Shared (can't be had here): the licence attribute base types that
// 002's UltraLicenseAttribute derives from. They only hold what they are given; nothing reads them
// to unlock anything.
using System;

namespace Infragistics.Shared
{
	public enum ProductType
	{
		Professional
	}

	public abstract class UltraProductInfoBase
	{
	}

	public class UltraProductInfo : UltraProductInfoBase
	{
		public UltraProductInfo(string name, string registryPath, string id, Guid productGuid, bool isSuite, ProductType productType, byte majorVersion, byte minorVersion)
		{
		}
	}

	[AttributeUsage(AttributeTargets.Class)]
	public abstract class UltraLicenseBaseAttribute : Attribute
	{
		protected UltraLicenseBaseAttribute(string componentName)
		{
		}

		public virtual UltraProductInfoBase[] GetLicensedWithProducts()
		{
			return new UltraProductInfoBase[0];
		}
	}
}
