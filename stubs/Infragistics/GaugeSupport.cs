// Stand-in for the gauge library's support types (can't be had here): the component interface,
// designer attributes, Measure, the typed collection base, the collection event, and the
// label/measuring helpers that GaugeAppearanceObject.cs calls.
using System;
using System.Drawing;
using System.Globalization;
using System.Text.RegularExpressions;

namespace Infragistics.UltraGauge.Resources
{
	// The control that owns gauge objects; they ask it to repaint.
	public interface IGaugeComponent
	{
		void Invalidate();
	}

	// Description taken from a resource key; here the key itself is the description.
	[AttributeUsage(AttributeTargets.All)]
	public class LocalizedDescriptionAttribute : System.ComponentModel.DescriptionAttribute
	{
		public LocalizedDescriptionAttribute(string key) : base(key)
		{
		}
	}

	public enum PersistenceMode
	{
		InnerProperty
	}

	[AttributeUsage(AttributeTargets.All)]
	public class PersistenceModeAttribute : Attribute
	{
		public PersistenceModeAttribute(PersistenceMode mode)
		{
		}
	}

	// Unit of a size or position: pixels, or percent of the reference area.
	public enum Measure
	{
		Pixels = 0,
		Percent = 1
	}

	// Typed indexer and Add shared by the stand-in's collections.
	public abstract class GaugeObjectCollection<T> : GaugeCollectionBase where T : GaugeCollectionObject
	{
		protected GaugeObjectCollection(IGaugeComponent gaugeComponent) : base(gaugeComponent)
		{
		}

		public T this[int index]
		{
			get { return this.GetItem(index) as T; }
			set { this.SetItem(index, value); }
		}

		public int Add(T item)
		{
			return this.AddItem(item);
		}
	}

	public delegate void GaugeCollectionItemAddedEventHandler(object sender, GaugeCollectionItemAddedEventArgs e);

	public class GaugeCollectionItemAddedEventArgs : EventArgs
	{
		public GaugeCollectionItemAddedEventArgs(GaugeCollectionObject item)
		{
			this.Item = item;
		}

		public GaugeCollectionObject Item { get; private set; }
	}

	// Resolves the keywords of label format strings.
	public static class LabelFormatter
	{
		private static readonly Regex DataValue = new Regex("<DATA_VALUE(?::([^>]*))?>", RegexOptions.IgnoreCase);

		// Replaces each <DATA_VALUE:fmt> with value formatted by the .NET format fmt; a null
		// value gives an empty string. Other text is kept.
		public static string ReplaceKeywords(IGaugeComponent gaugeComponent, object value, string format)
		{
			if (format == null)
				return null;

			return DataValue.Replace(format, m =>
			{
				if (value == null)
					return "";
				IFormattable f = value as IFormattable;
				string fmt = m.Groups[1].Success ? m.Groups[1].Value : null;
				return f != null ? f.ToString(fmt, CultureInfo.CurrentCulture) : value.ToString();
			});
		}
	}

	public static class Geometry
	{
		// Scales both dimensions by factor.
		public static SizeF Inflate(SizeF size, float factor)
		{
			return new SizeF(size.Width * factor, size.Height * factor);
		}
	}

	public static class Platform
	{
		// Size of the text drawn in font, in pixels.
		public static SizeF GetStringSizePixels(string text, Font font)
		{
			using (Bitmap bitmap = new Bitmap(1, 1))
			using (Graphics g = Graphics.FromImage(bitmap))
				return g.MeasureString(text ?? "", font ?? Text.FONT_DEFAULT);
		}
	}
}
