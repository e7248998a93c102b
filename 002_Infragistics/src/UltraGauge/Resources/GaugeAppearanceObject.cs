using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using Infragistics.Win;
using Infragistics.Win.UltraWinGauge;
using System.ComponentModel.Design;
using System.ComponentModel.Design.Serialization;
using System.Reflection;

namespace Infragistics.UltraGauge.Resources
{
	/// <summary>
	/// The <b>GaugeAppearanceObject</b> abstract class defines the interface for all non-graphic gauge appearance objects.
	/// </summary>
	[TypeConverter(typeof(GaugeAppearanceObjectTypeConverter))]
	public abstract class GaugeAppearanceObject
    {
		private IGaugeComponent _GaugeComponent;

		/// <summary>
		/// Constructor
		/// </summary>
		/// <param name="gaugeComponent"></param>
		protected GaugeAppearanceObject(IGaugeComponent gaugeComponent)
		{
			// May be null. Objects built through parameterless constructors get their component
			// later via SetComponent.
			this._GaugeComponent = gaugeComponent;
		}

		/// <summary>
		/// a GaugeComponent instance representing the gauge with which this object is associated
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
		public virtual IGaugeComponent GaugeComponent
		{
			get
			{
				return this._GaugeComponent;
			}
		}

		/// <summary>
		/// This method is only intended for internal use; do not call it in your own code as doing so could lead to unpredictable results.
		/// </summary>
		/// <param name="gaugeComponent"></param>
		[EditorBrowsable(EditorBrowsableState.Never)]
		protected internal virtual void SetComponent(IGaugeComponent gaugeComponent)
		{
			// Only updates this object. Overrides must forward the component to child objects so
			// that their Invalidate reaches the gauge.
			this._GaugeComponent = gaugeComponent;
		}

		protected virtual void Invalidate()
		{
			// Objects not yet attached to a gauge skip the repaint request instead of throwing.
			if (this.GaugeComponent != null)
				this.GaugeComponent.Invalidate();
		}

		/// <summary>
		/// Overridden to place some properties before before others in the sorted view in the PropertyGrid
		/// </summary>
		protected virtual String[] SortedPropertyNames 
		{
			get
			{
					// Null keeps the default alphabetical order. Overrides list names to be shown
					// first.
					return null;
			}
		}

        /// <summary>
        /// Base rule: nothing to persist. Each subclass ORs its own non-default state onto its
        /// parent's result.
        /// </summary>
        internal virtual bool ShouldSerialize()
        {
            return false;
        }

        #region GaugeAppearanceObjectTypeConverter
        /// <summary>
        /// Lets the designer emit constructor calls for appearance objects and expand them in the
        /// PropertyGrid.
        /// </summary>
        internal class GaugeAppearanceObjectTypeConverter : ExpandableObjectConverter
		{
			public override bool CanConvertTo(ITypeDescriptorContext context, Type destinationType)
			{
				return destinationType == typeof(InstanceDescriptor) || base.CanConvertTo (context, destinationType);
			}

            /// <summary>
            /// Uses the public parameterless constructor. A subclass without one makes
            /// GetConstructor return null, and the InstanceDescriptor is then built on a null
            /// member. Override this in such subclasses.
            /// </summary>
            protected virtual InstanceDescriptor CreateInstanceDescriptor(object value)
            {
                // The final argument false marks the descriptor as incomplete, so the serializer
                // also writes the object's individual properties after construction.
                return new InstanceDescriptor(value.GetType().GetConstructor( new Type[] { }), new object[] { }, false);
            }
			
            public override object ConvertTo(ITypeDescriptorContext context, System.Globalization.CultureInfo culture, object value, Type destinationType)
			{
				if (destinationType == typeof(InstanceDescriptor))
                    return CreateInstanceDescriptor(value);

				return base.ConvertTo (context, culture, value, destinationType);
			}

			/// <summary>
			/// Overridden to place some properties before before others in the sorted view in the PropertyGrid
			/// </summary>
			/// <param name="context"></param>
			/// <param name="value"></param>
			/// <param name="attributes"></param>
			/// <returns></returns>
			public override PropertyDescriptorCollection GetProperties(ITypeDescriptorContext context, Object value, Attribute[] attributes)
			{
				// The sort runs only for GaugeAppearanceObject values. Any other value keeps the
				// base order.
				PropertyDescriptorCollection properties = base.GetProperties(context, value, attributes);
				GaugeAppearanceObject gaugeAppearanceObject = value as GaugeAppearanceObject;

				if (gaugeAppearanceObject != null)
					properties = properties.Sort(gaugeAppearanceObject.SortedPropertyNames);

				return properties;
			}

            // Since the Proeprties collection editor calls ToString to get the item name/text,
            // we should return the class name to be more meaningful.
            //
            public override string ToString()
            {
                return this.GetType().Name;
            }
        } 
        #endregion // GaugeAppearanceObjectTypeConverter
    }

	/// <summary>
	/// Base for items held in a GaugeCollectionBase. Key is the lookup name used by FromKey.
	/// </summary>
	public abstract class GaugeCollectionObject : GaugeAppearanceObject, ICloneable
	{
		private string _Key;

		/// <summary>
		/// <b>GaugeCollectionObject</b> constructor.
		/// </summary>
		/// <param name="gaugeComponent"></param>
		protected GaugeCollectionObject(IGaugeComponent gaugeComponent) : base(gaugeComponent)
		{
		}

		/// <summary>
		/// Clones the object.
		/// </summary>
		/// <returns></returns>
		protected internal abstract GaugeCollectionObject OnClone();

		[LocalizedDescription("SR_GaugeCollectionObject_Key")]
		[DefaultValue(null)]
		public virtual string Key
		{
			get
			{
				return this._Key;
			}

			set
			{
				this._Key = value;
			}
		}

		/// <summary>
		/// Cloning goes through OnClone, so each concrete type decides how deep the copy is.
		/// </summary>
		object ICloneable.Clone()
		{
			return this.OnClone();
		}

        internal override bool ShouldSerialize()
        {
            // A null key is the default and is not persisted. An empty string still counts as set.
            return this._Key != null;
        }
	}

	/// <summary>
	/// The abstract class <b>GaugeAnnotation</b> defines the interface for all gauge annotations.
	/// </summary>
	public abstract class GaugeAnnotation : GaugeCollectionObject
	{
		/// <summary>
		/// Defaults to true, which matches DefaultValue. Only false is persisted.
		/// </summary>
		private Boolean _Visible = true;

		/// <summary>
		/// Draws the annotation.
		/// </summary>
		public abstract void Render(PrimitiveCollection scene, Rectangle sourceRect);

		/// <summary>
		/// <b>GaugeAnnotation</b> constructor.
		/// </summary>
		/// <param name="gaugeComponent"></param>
		protected GaugeAnnotation(IGaugeComponent gaugeComponent) : base(gaugeComponent)
		{
		}

		/// <summary>
		/// <SPAN>get</SPAN>表示注释是否可见。
		/// </summary>
		[LocalizedDescription("SR_GaugeAnnotation_Visible")]
		[DefaultValue(true)]
		public virtual Boolean Visible
		{
			get
			{
				return this._Visible;
			}

			set
			{
				this._Visible = value;
				this.Invalidate();
			}
		}

        internal override bool ShouldSerialize()
        {
            return base.ShouldSerialize() || !this._Visible;
        }
	}

	/// <summary>
	/// <b>BoundedAnnotation</b> is an abstract class for any annotation whose rendering is based on a set of bounds and a <b>BrushElement</b>.
	/// </summary>
	public abstract class BoundedAnnotation : GaugeAnnotation
	{
		/// <summary>
		/// An empty rectangle means "size from the label text" in GetBounds. Any non-empty value is
		/// persisted.
		/// </summary>
		private Rectangle _Bounds = Rectangle.Empty;
		/// <summary>
		/// Defaults to Pixels (the enum's zero value is assumed by the serialization check below).
		/// Percent makes Bounds relative to sourceRect.
		/// </summary>
		private Measure _BoundsMeasure;
		private BrushElementCollection _BrushElements = new BrushElementCollection();
		private StrokeElement _StrokeElement;

		/// <summary>
		/// <b>BoundedAnnotation</b> constructor.
		/// </summary>
		/// <param name="gaugeComponent"></param>
		protected BoundedAnnotation(IGaugeComponent gaugeComponent) : base(gaugeComponent)
		{
			this._StrokeElement	= new StrokeElement(gaugeComponent);
		}

		/// <summary>
		/// <SPAN>get</SPAN>和<SPAN>set</SPAN> 表示注释主体面的边框的属性。
		/// </summary>
		[LocalizedDescription("SR_BoundedAnnotation_Bounds")]
		[DefaultValue(typeof(Rectangle), "0, 0, 0, 0")]
		public virtual Rectangle Bounds
		{
			get
			{
				return this._Bounds;
			}

			set
			{
				this._Bounds = value;
				this.Invalidate();
			}
		}

		/// <summary>
		/// The unit of measure used to calculate pixel size and position when drawing bounds-relative throughout the gauge. Bounds are the <b>Bounds</b> rectangle specified for the <b>GaugeLabel</b>, the <b>Bounds</b> calculated for the <b>GaugeTickmark</b>s, or the <b>SweepRect</b> specified for the <b>ScaleComponent</b> as appropriate.
		/// </summary>
		[LocalizedDescription("SR_BoundedAnnotation_Measure")]
		[DefaultValue(Measure.Pixels)]
		public virtual Measure BoundsMeasure
		{
			get
			{
				return this._BoundsMeasure;
			}

			set
			{
				this._BoundsMeasure = value;
				this.Invalidate();
			}
		}

		/// <summary>
		/// Calculates and returns the size of the bounds are.
		/// </summary>
		/// <param name="text"></param>
		/// <param name="font"></param>
		/// <param name="sourceRect"></param>
		/// <returns></returns>
		protected virtual Rectangle GetBounds(string text, Font font, Rectangle sourceRect)
		{
			Rectangle labelBounds;

			    // In Percent mode, Bounds holds percentages of sourceRect. For example, sourceRect
			    // (0,0,200,100) with Bounds (10,20,50,50) gives (20,20,100,50). Values are
			    // truncated toward zero.
			    labelBounds = 
                         (this.BoundsMeasure == Measure.Percent)
                         ? new Rectangle((int)(sourceRect.Left + sourceRect.Width  * (this.Bounds.Left / 100d)),
                                  (int)(sourceRect.Top + sourceRect.Height * (this.Bounds.Top  / 100d)),
                                  (int)(sourceRect.Width * (this.Bounds.Width  / 100d)),
                                  (int)(sourceRect.Height * (this.Bounds.Height / 100d))) 
                         : this.Bounds;

			// Text size is enlarged by a factor of 1.1 so that the shape leaves some margin around
			// the label.
			SizeF labelSize   = Geometry.Inflate(Platform.GetStringSizePixels(text, font), 1.1f);

            // A zero height or width, including a percent value that truncates to 0, is replaced
            // by the measured text size, rounded up. Width and height are filled independently.
            if (labelBounds.Height == 0)
                labelBounds.Height = (int)Math.Ceiling(labelSize.Height);

            if (labelBounds.Width == 0)
                labelBounds.Width = (int)Math.Ceiling(labelSize.Width);

			return labelBounds;
		}

		/// <summary>
		/// 注释主体面的画刷对象。
		/// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[LocalizedDescription("SR_BoundedAnnotation_BrushElement")]
		public virtual BrushElement BrushElement
		{
			// The single brush is the first entry of BrushElements. An empty collection yields
			// null.
			get
			{
				if (this.BrushElements != null && this.BrushElements.Count > 0)
					return this.BrushElements[0];
				else
					return null;
			}

			set
			{
				// Setting replaces the whole collection with one entry. A null value is still
				// added as an entry, so Count becomes 1 with a null item.
				this.BrushElements.Clear();
				this.BrushElements.Add(value);

				if (value != null)
					value.SetComponent(this.GaugeComponent);

				this.Invalidate();
			}
		}

		/// <summary>
		/// The collection is what the designer persists. The single-brush property above is hidden
		/// from serialization to avoid writing the same brush twice.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		[PersistenceMode(PersistenceMode.InnerProperty)]
		[EditorBrowsable(EditorBrowsableState.Never)]
        [Browsable(false)]
		public BrushElementCollection BrushElements
		{
			get
			{
				return this._BrushElements;
			}
		}

		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerializeBrushElements()
		{
			return this._BrushElements != null && this._BrushElements.ShouldSerialize();
		}

		/// <summary>
		/// 表示你希望在注释主体面周围看到的边框的属性。
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		[PersistenceMode(PersistenceMode.InnerProperty)]
		[LocalizedDescription("SR_BoundedAnnotation_StrokeElement")]
		public virtual StrokeElement StrokeElement
		{
			get
			{
				return this._StrokeElement;
			}

			set
			{
				this._StrokeElement = value;
				this.Invalidate();
			}
		}

		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerializeStrokeElement()
		{
			return this._StrokeElement != null && this._StrokeElement.ShouldSerialize();
		}

		internal override bool ShouldSerialize()
		{
			// Persist the annotation if any part differs from its default. The checks must mirror
			// the DefaultValue attributes on the properties.
			return base.ShouldSerialize()
				|| this.ShouldSerializeBrushElements()
                || this.ShouldSerializeStrokeElement()
				|| !this._Bounds.IsEmpty
				|| this._BoundsMeasure != Measure.Pixels;
		}

		/// <summary>
		/// Forwards the gauge to the brush and stroke, so that their changes repaint the same
		/// gauge. Only the first brush is updated.
		/// </summary>
		protected internal override void SetComponent(IGaugeComponent gaugeComponent)
		{
			base.SetComponent(gaugeComponent);

			if (this.BrushElement != null)
				this.BrushElement.SetComponent(gaugeComponent);

			if (this.StrokeElement != null)
				this.StrokeElement.SetComponent(gaugeComponent);
		}
	}

	/// <summary>
	/// Ellipse-shaped annotation with a text label drawn over the same bounds.
	/// </summary>
	public class EllipseAnnotation : BoundedAnnotation
	{
		private LabelAppearance _Label = null;

		protected internal EllipseAnnotation(IGaugeComponent gaugeComponent) : base(gaugeComponent)
		{
			// The label shares the owning gauge, so label edits repaint it.
			this._Label = new LabelAppearance(gaugeComponent);
		}

		public EllipseAnnotation() : this(null)
		{
		}

		public override void Render(PrimitiveCollection scene, Rectangle sourceRect)
		{
			// Keywords in the format string are resolved against the gauge on every render, so the
			// text and any auto-size follow the current data.
			string text = LabelFormatter.ReplaceKeywords(this.GaugeComponent, null, Label.FormatString);
			Rectangle bounds = GetBounds(text, Label.Font, sourceRect);

			// The shape is added before the text, so the label is drawn on top.
			Ellipse ellipse = new Ellipse();
			ellipse.Element = this;
			ellipse.BrushElement = this.BrushElement;
			ellipse.StrokeElement = this.StrokeElement;
			ellipse.Bounds = bounds;
			scene.Add(ellipse);

			Text label = new Text();
			label.Bounds = bounds;
			label.BrushElement = Label.BrushElement;
			label.TextString = text;
			label.Font = Label.Font;
			label.Element = this;
			label.RotationAngle = Label.RotationAngle;
			scene.Add(label);
		}

		/// <summary>
		/// 表示你希望附着在椭圆主体面上的标签对象的属性。
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		[PersistenceMode(PersistenceMode.InnerProperty)]
		[LocalizedDescription("SR_EllipseAnnotation_Label")]
		public virtual LabelAppearance Label
		{
			get
			{
				return this._Label;
			}
		}

		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerializeLabel()
		{
			return this._Label != null && this._Label.ShouldSerialize();
		}

		/// <summary>
		/// Deep copy: brush, stroke, label and font are cloned rather than shared, so edits to the
		/// copy do not affect the original.
		/// </summary>
		public virtual EllipseAnnotation Clone()
		{
			EllipseAnnotation c			= new EllipseAnnotation();
			c.Bounds					= this.Bounds;
			c.BoundsMeasure				= this.BoundsMeasure;

            if (this.BrushElement != null)
            c.BrushElement				= this.BrushElement.OnClone() as BrushElement;

			if (this.StrokeElement != null)
			c.StrokeElement				= this.StrokeElement.Clone();

			// SetComponent runs before the label is replaced. The new label gets the gauge only
			// through its own Clone, which also calls SetComponent.
			c.SetComponent(this.GaugeComponent);
			c.Visible					= this.Visible;
			c.Key						= this.Key;
			// Assigns the field directly, because Label has no setter.
			c._Label				= this.Label.Clone();
			return c;
		}

		protected internal override GaugeCollectionObject OnClone()
		{
			return this.Clone();
		}

		public override string ToString()
		{
			string s = "Ellipse Annotation";
			// A null or empty key shows the bare type name in editors.
			if (this.Key != null && this.Key.Length > 0)
				s += ": " + this.Key;

			return s;
		}

		protected internal override void SetComponent(IGaugeComponent gaugeComponent)
		{
			base.SetComponent(gaugeComponent);
			Label.SetComponent(gaugeComponent);
		}
        internal override bool ShouldSerialize()
        {
            return base.ShouldSerialize() || this.ShouldSerializeLabel();
        }
	}

	/// <summary>
	/// The <b>GaugeCollectionBase</b> is abstract class for any collection of gauge objects.
	/// </summary>
	[TypeConverter(typeof(TypeConverter))]
	public abstract class GaugeCollectionBase : GaugeAppearanceObject, System.Collections.IList, ICloneable
	{
		/// <summary>
		/// Holds items in insertion order. Add and Insert skip null, but the IList indexer can
		/// store any object.
		/// </summary>
		private System.Collections.ArrayList _List = new System.Collections.ArrayList();

		/// <summary>
		/// <b>GaugeCollectionBase</b> constructor.
		/// </summary>
		/// <param name="gaugeComponent"></param>
		protected GaugeCollectionBase(IGaugeComponent gaugeComponent) : base(gaugeComponent)
		{
		}

		/// <summary>
		/// Returns the object with the specified key.
		/// </summary>
		protected virtual GaugeCollectionObject FromKey(string key)
		{
			// Returns the first match only, so duplicate keys hide later items. A null key matches
			// items whose Key is null.
			foreach (GaugeCollectionObject obj in this)
				if (obj.Key == key)
					return obj;

			return null;
		}
		
		public virtual void Reverse()
		{
			this.List.Reverse();	
		}

		/// <summary>
		/// 以特定类型的数组形式返回此集合的内容的副本。
		/// </summary>
		/// <param name="type">The type of the array to return. This must be a class that inherits from, or implements, <see cref="GaugeCollectionObject"/>.</param>
		/// <returns>An array that contains a copy of the elements of this collection, and is of the specified type.</returns>
		public virtual object ToArray(Type type)
		{
			return this.List.ToArray(type);
		}

		/// <summary>
		/// Returns the index associated with this object.
		/// </summary>
		/// <param name="obj"></param>
		/// <returns></returns>
		public int IndexOf(GaugeCollectionObject obj)
		{
			return this.List.IndexOf(obj);
		}

		/// <summary>
		/// Removing an item that is absent is a no-op in ArrayList, but the gauge is still
		/// invalidated.
		/// </summary>
		protected void Remove(GaugeCollectionObject obj)
		{
			this.List.Remove(obj);
		    this.Invalidate();
		}

		/// <summary>
		/// Null input returns -1 and adds nothing. The order is: add, raise ItemAdded, attach to
		/// the gauge, repaint. Handlers therefore see the item before it has its component.
		/// </summary>
		protected virtual int AddItem(GaugeCollectionObject obj)
		{
			if (obj != null)
			{
                int index = this.List.Add(obj);
				this.OnItemAdded(obj);
				// A collection not yet owned by a gauge leaves each item's own component as it
				// was.
				if (this.GaugeComponent != null)
					obj.SetComponent(this.GaugeComponent);

				this.Invalidate();
				return index;
			}
			else
			{
				return -1;
			}
		}

		protected virtual void AddItems(GaugeCollectionObject[] objs)
		{
			if (objs == null)
				return;

			foreach (GaugeCollectionObject obj in objs)
				AddItem(obj);
		}

		/// <summary>
		/// Returns a reference to the underlying ArrayList that the class uses internally to store the items in the collection.
		/// </summary>
		protected virtual System.Collections.ArrayList List
		{
			get
			{
				return this._List;
			}
		}

		/// <summary>
		/// Returns the number of items in the collection.
		/// </summary>
        [Browsable(false)]
		public virtual int Count
		{
			get
			{
				return this.List.Count;
			}
		}

		bool System.Collections.ICollection.IsSynchronized
		{
			get
			{
				return this.List.IsSynchronized;
			}
		}

		object System.Collections.ICollection.SyncRoot
		{
			get
			{
				return this.List.SyncRoot;
			}
		}

		System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator()
		{
			return this.List.GetEnumerator();
		}

		/// <summary>
		/// Non-GaugeCollectionObject values become null through the cast and are rejected with -1,
		/// not an exception.
		/// </summary>
		int System.Collections.IList.Add(Object item)
		{
			return this.AddItem(item as GaugeCollectionObject);
		}

		/// <summary>
		/// Removes all elements from this collection.
		/// </summary>
		public virtual void Clear()
		{
			this.List.Clear();
		    this.Invalidate();
		}

		public bool Contains(GaugeCollectionObject obj)
		{
			return this.List.Contains(obj);
		}

		bool System.Collections.IList.Contains(Object item)
		{
			return this.Contains(item as GaugeCollectionObject);
		}

		int System.Collections.IList.IndexOf(Object item)
		{
			return this.IndexOf(item as GaugeCollectionObject);
		}

		object System.Collections.IList.this[int index]
		{
			get
			{
				return this.List[index];
			}

			set
			{
				// Writes straight to the list. It skips the type check, the component attachment
				// and the repaint that SetItem performs.
				this.List[index] = value;
			}
		}

		bool System.Collections.IList.IsFixedSize
		{
			get
			{
				return this.List.IsFixedSize;
			}
		}

		bool System.Collections.IList.IsReadOnly
		{
			get
			{
				return this.List.IsReadOnly;
			}
		}

		/// <summary>
		/// Copies the elements of the <b>GaugeCollectionBase</b> into an <b>Array</b>, starting at a particular <b>Array</b> index.
		/// </summary>
		/// <param name="array"></param>
		/// <param name="index"></param>
		public virtual void CopyTo(System.Array array, int index)
		{
			this.List.CopyTo(array, index);
		}

		void System.Collections.IList.Insert(int index, Object value)
		{
			this.InsertItem(index, value as GaugeCollectionObject);
		}

		void System.Collections.IList.Remove(Object item)
		{
			this.Remove(item as GaugeCollectionObject);
		}

		public virtual void RemoveAt(int index)
		{
			this.List.RemoveAt(index);
		    this.Invalidate();
		}

		protected virtual void InsertItem(int index, GaugeCollectionObject obj)
		{
			if (obj != null)
			{
				this.List.Insert(index, obj);
				// Unlike AddItem, this passes the component even when it is null and raises no
				// ItemAdded event.
				obj.SetComponent(this.GaugeComponent);
				this.Invalidate();
			}
		}

		protected virtual GaugeCollectionObject GetItem(Int32 index)
		{
			// Indexes at or past Count return null. Negative indexes still throw from ArrayList.
			if (index < this.List.Count)
				return this.List[index] as GaugeCollectionObject;
			
			return null;
		}

		protected virtual void SetItem(Int32 index, GaugeCollectionObject obj)
		{
			// A null value is ignored and the existing item stays.
			if (obj != null)
			{
				this.List[index] = obj;
				obj.SetComponent(this.GaugeComponent);
				this.Invalidate();
			}
		}

		object ICloneable.Clone()
		{
			return this.Clone();
		}

		public virtual GaugeCollectionBase Clone()
		{
			// Prefers the constructor that takes the gauge, so the copy stays attached. Falls back
			// to the parameterless constructor, and returns null if neither exists.
			Type       thisType    = this.GetType();
			// GetConstructor finds public constructors only. Subclasses with a protected internal
			// constructor take the fallback path.
			ConstructorInfo ctor   = thisType.GetConstructor(new Type [] { typeof(IGaugeComponent) });
            GaugeCollectionBase gc;

            if (ctor != null)
                gc = ctor.Invoke(new object[] { this.GaugeComponent }) as GaugeCollectionBase;
            else
            {
                ctor = this.GetType().GetConstructor(new Type[] {});

                if ( ctor != null )
                    gc = ctor.Invoke(new object[] {}) as GaugeCollectionBase;
                else
                    gc = null;
            }

			if (gc != null)
			{
				for (Int32 i = 0; i < Count; i++)
				{
					GaugeCollectionObject obj = GetItem(i);
					// Items are cloned through OnClone and added through AddItem, so they get the
					// copy's component and raise its ItemAdded event.
					if (obj != null)
						gc.AddItem(obj.OnClone());
				}

				return gc;
			}

			return null;
		}

		/// <summary>
		///  This method is only intended for internal use; do not call it in your own code as doing so could lead to unpredictable results.
		/// </summary> 
		/// <param name="gaugeComponent"></param>
		[EditorBrowsable(EditorBrowsableState.Never)]
		protected internal override void SetComponent(IGaugeComponent gaugeComponent)
		{
			base.SetComponent(gaugeComponent);

			// Enumerates the live list. Items whose SetComponent changes this collection would
			// break the enumerator.
			foreach (var item in this)
			{
				GaugeAppearanceObject gfo = item as GaugeAppearanceObject;
				if (gfo != null)
					gfo.SetComponent(gaugeComponent);
			}
		}

		public override string ToString()
		{
			if (this.Count == 1)
				return this.Count + " Item";
			else
				return this.Count + " Items";
		}

        /// <summary>
        /// Persisted whenever it holds any item, even if every item is at its defaults.
        /// </summary>
        internal override bool ShouldSerialize()
        {
            return this._List != null && this._List.Count > 0;
        }

        /// <summary>
        /// Resets all the elements in the collection, including any user-supplied properties using the ISupportInitialize pattern.
        /// </summary>
        /// <remarks>
        /// <p class="note"><b>Note: </b>Reset is required to support the ISupportInitialize pattern and therefore is initially hidden.</p>
        /// </remarks>
        [EditorBrowsable(EditorBrowsableState.Never)]
        public virtual void Reset()
        {
            // Clear repaints once. It does not reset item properties individually.
            this.Clear();
        }

		internal event GaugeCollectionItemAddedEventHandler ItemAdded;

		/// <summary>
		/// Called when an item has been added.
		/// </summary>
		/// <param name="item"></param>
		protected virtual	void OnItemAdded(GaugeCollectionObject item)
		{
			// Copying the delegate to a local keeps a handler removed on another thread from
			// causing a null call.
			GaugeCollectionItemAddedEventHandler added = this.ItemAdded;
			
			if (added != null)
				added(this, new GaugeCollectionItemAddedEventArgs(item));
		}
	}

	[Editor("Infragistics.UltraGauge.Resources.Editor.GaugeAnnotationCollectionEditor, Pelvalio.Win.UltraGauge.v8.1.Design, Version=8.1.20081.1000, Culture=neutral, PublicKeyToken=7dd5c3163f2cd0cb", typeof(System.Drawing.Design.UITypeEditor))]
	public class GaugeAnnotationCollection : GaugeCollectionBase
	{
		/// <summary>
		/// <b>GaugeAnnotationCollection</b> constructor.
		/// </summary>
		public GaugeAnnotationCollection() : this(null)
		{
		}

		/// <summary>
		/// <b>GaugeAnnotationCollection</b> constructor.
		/// </summary>
		/// <param name="gaugeComponent"></param>
		protected internal GaugeAnnotationCollection(IGaugeComponent gaugeComponent) : base(gaugeComponent)
		{
		}

		/// <summary>
		/// Returns the index-indicated annotation.
		/// </summary>
		public virtual GaugeAnnotation this[Int32 index]
		{
			get
			{
				return this.GetItem(index) as GaugeAnnotation;
			}

			set
			{
				this.SetItem(index, value);
			}
		}


		/// <summary>
		/// Appends an annotation.
		/// </summary>
		/// <param name="annotation"></param>
		/// <returns></returns>
		public virtual Int32 Add(GaugeAnnotation annotation)
		{
			return this.AddItem(annotation);
		}

		/// <summary>
		/// Returns the annotation from the collection with the specifed key.
		/// </summary>
		public virtual GaugeAnnotation FromKey(String key)
		{
			return base.FromKey(key) as GaugeAnnotation;
		}
	}

	/// <summary>
	/// The <b>LabelAppearance</b> class defines the interface for gauge annotation appearance. You can populate the <b>Label</b> property of a gauge element with an instance of this class.
	/// </summary>
	public class LabelAppearance : GaugeAppearanceObject
	{
		/// <summary>
		/// The default must equal the DefaultValue attribute and the comparison in ShouldSerialize,
		/// or the designer writes or drops the value wrongly.
		/// </summary>
		private string _FormatString = FORMATSTRING_DEFAULT;
		private Font _Font = Text.FONT_DEFAULT;
		private double _RotationAngle;
		private BrushElementCollection _BrushElements = new BrushElementCollection();

		/// <summary>
		/// <b>LabelAppearance</b> constructor.
		/// </summary>
		public LabelAppearance() : this(null)
		{
		}

		/// <summary>
		/// <b>LabelAppearance</b> constructor.
		/// </summary>
		/// <param name="gaugeComponent"></param>
		protected internal LabelAppearance(IGaugeComponent gaugeComponent) : base(gaugeComponent)
		{
		}

		[LocalizedDescription("SR_LabelAppearance_FormatString")]
		[DefaultValue(FORMATSTRING_DEFAULT)]
		public virtual string FormatString
		{
			get
			{
				return this._FormatString;
			}

			set
			{
				this._FormatString = value;
				this.Invalidate();
			}
		}

		[LocalizedDescription("SR_LabelAppearance_Font")]
		[DefaultValue(typeof(Font), "Arial, 8pt")]
		public virtual Font Font
		{
			get
			{
				return this._Font;
			}

			set
			{
				this._Font = value;
				this.Invalidate();
			}
		}

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual BrushElement BrushElement
		{
			get
			{
				if (this.BrushElements != null && this.BrushElements.Count > 0)
					return this.BrushElements[0];
				else
					return null;
			}

			set
			{
				// Same rule as BoundedAnnotation.BrushElement: the collection becomes exactly one
				// entry, which may be null.
				this.BrushElements.Clear();
				this.BrushElements.Add(value);

				if (value != null)
					value.SetComponent(this.GaugeComponent);

				this.Invalidate();
			}
		}

		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		[PersistenceMode(PersistenceMode.InnerProperty)]
		[EditorBrowsable(EditorBrowsableState.Never)]
		public BrushElementCollection BrushElements
		{
			get
			{
				return this._BrushElements;
			}
		}

		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerializeBrushElements()
		{
			return this._BrushElements != null && this._BrushElements.ShouldSerialize();
		}

		[LocalizedDescription("SR_LabelAppearance_RotationAngle")]
		[DefaultValue(0d)]
		public virtual double RotationAngle
		{
			get
			{
				return this._RotationAngle;
			}

			set
			{
				this._RotationAngle = value;
				this.Invalidate();
			}
		}

		public virtual LabelAppearance Clone()
		{
			// Built with a null gauge, then attached by SetComponent below. The brush set before
			// that call is reattached by it only if overrides forward it.
			LabelAppearance c		= new LabelAppearance();
            if (this.BrushElement != null)
                 c.BrushElement		= this.BrushElement.OnClone() as BrushElement;

			// The font is cloned so that the copy does not share the instance the original may
			// change or dispose.
			if (this.Font != null)
				c.Font				= this.Font.Clone() as Font;

			c.FormatString			= this.FormatString;
			c.SetComponent(this.GaugeComponent);
			c.RotationAngle			= this.RotationAngle;
			return c;
		}

        internal override bool ShouldSerialize()
        {
            // Mirrors the "Arial, 8pt" default by checking name, size and style flags. A null Font
            // or FormatString throws here.
            return base.ShouldSerialize() || this.ShouldSerializeBrushElements()
                || !this._Font.Name.Equals("Arial")
                || this._Font.Size != 8f
                || this._Font.Bold
                || this._Font.Italic
                || this._Font.Strikeout
                || this._Font.Underline
                || this._RotationAngle != 0
                || !this._FormatString.Equals(FORMATSTRING_DEFAULT);
        }

        private const string FORMATSTRING_DEFAULT = "<DATA_VALUE:0>";
	}

	/// <summary>
	/// 一个表示盒子主体面的图形对象。
	/// </summary>
	public class BoxAnnotation : BoundedAnnotation
	{
		/// <summary>
		/// Zero means square corners. The value is persisted only when it is non-zero.
		/// </summary>
		private double _CornerExtent;
		private LabelAppearance _Label = null;

		protected internal BoxAnnotation(IGaugeComponent gaugeComponent) : base(gaugeComponent)
		{
			this._Label = new LabelAppearance(gaugeComponent);
		}

		public BoxAnnotation() : this(null)
		{
		}

		/// <summary>
		/// 图形对象绘制结果。
		/// </summary>
		/// <param name="scene"></param>
		/// <param name="sourceRect"></param>
		public override void Render(PrimitiveCollection scene, Rectangle sourceRect)
		{
			String text = LabelFormatter.ReplaceKeywords(this.GaugeComponent, null, Label.FormatString);
			Rectangle bounds = GetBounds(text, Label.Font, sourceRect);

			// Box is drawn before the label, as in EllipseAnnotation, so the text stays on top.
			Box box = new Box();
			box.Element = this;
			box.BrushElement = this.BrushElement;
			box.StrokeElement = this.StrokeElement;
			box.Bounds = bounds;
			box.CornerExtent = CornerExtent;
			scene.Add(box);

			Text label = new Text();
			label.Bounds = bounds;
			label.BrushElement = Label.BrushElement;
			label.TextString = text;
			label.Font = Label.Font;
			label.Element = this;
			label.RotationAngle = Label.RotationAngle;
			scene.Add(label);
		}

		/// <summary>
		/// 盒子主体面的圆角比例系数， 0 代表没圆角， 1 表示圆角由当前元素中比较短的边决定。
		/// </summary>
		[LocalizedDescription("SR_BoxAnnotation_CornerExtent")]
		[DefaultValue(0d)]
		public virtual double CornerExtent
		{
			get
			{
				return this._CornerExtent;
			}

			set
			{
				this._CornerExtent = value;
				this.Invalidate();
			}
		}

		/// <summary>
		/// 表示你希望附着在盒子主体面上的标签对象的属性。
		/// </summary>
		[LocalizedDescription("SR_BoxAnnotation_Label")]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		[PersistenceMode(PersistenceMode.InnerProperty)]
		public virtual LabelAppearance Label
		{
			get
			{
				return this._Label;
			}
		}

		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerializeLabel()
		{
			return this._Label != null && this._Label.ShouldSerialize();
		}

		public virtual BoxAnnotation Clone()
		{
			// Same deep-copy steps as EllipseAnnotation.Clone, plus CornerExtent.
			BoxAnnotation c				= new BoxAnnotation();
			c.Bounds					= this.Bounds;
			c.BoundsMeasure				= this.BoundsMeasure;

            if (this.BrushElement != null)
                c.BrushElement			= this.BrushElement.OnClone() as BrushElement;

			if (this.StrokeElement != null)
				c.StrokeElement			= this.StrokeElement.Clone();

			c.SetComponent(this.GaugeComponent);
			c.Visible					= this.Visible;
			c.Key						= this.Key;
			c._Label				= this.Label.Clone();
			c.CornerExtent				= this.CornerExtent;
			return c;
		}

		protected internal override GaugeCollectionObject OnClone()
		{
			return this.Clone();
		}

		public override string ToString()
		{
			string s = "Box Annotation";
			if (this.Key != null && this.Key.Length > 0)
				s += ": " + this.Key;

			return s;
		}

		protected internal override void SetComponent(IGaugeComponent gaugeComponent)
		{
			base.SetComponent(gaugeComponent);
			Label.SetComponent(gaugeComponent);
		}

        internal override bool ShouldSerialize()
        {
            return base.ShouldSerialize() || this.ShouldSerializeLabel() || this._CornerExtent != 0f;
        }
	}
}
