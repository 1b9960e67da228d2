using System;
using System.Windows.Forms;
using System.Drawing.Drawing2D;
using System.ComponentModel;
using Infragistics.Win;


namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// UltraDateTimeEditorUIElement class.
	/// </summary>
    public class UltraDateTimeEditorUIElement : ControlUIElementBase
	{
		#region Private Vars

		// We're going to keep track of our Mouse Over in the control
		private bool mouseOver = false;

		#endregion // Private Vars

		#region Constructor
		/// <summary>
		/// Initializes a new <see cref="UltraDateTimeEditorUIElement"/>
		/// </summary>
		/// <param name="ultraDateTimeEditor">The parent control element</param>
		public UltraDateTimeEditorUIElement(UltraDateTimeEditor ultraDateTimeEditor) : base(ultraDateTimeEditor, ultraDateTimeEditor)
		{
		}

		#endregion Constructor

		/// <summary>
		/// Returns the border style of the element.
		/// </summary>
		public override UIElementBorderStyle BorderStyle
		{
			// The element itself draws no border; the border is drawn by the embedded editor
			// element.
			get { return UIElementBorderStyle.None; }
		}

		/// <summary>
		/// Virtual method to get the sides for which to draw borders, if element has its own border. By default this method returns Left|Top|Bottom|Right for the sides
		/// </summary>
		public override Border3DSide BorderSides
		{
			get
			{
				return Border3DSide.All;
			}
		}

		/// <summary>
		/// Performs skin layout of the child elements within this element.
		/// </summary>
		protected override void PositionChildElements()
		{
			// Get a reference to the control
			// 
			UltraDateTimeEditor ultraDateTimeEditor = this.Control as UltraDateTimeEditor;

			// Clear the cached elements, so that we will rediscover
			// what we can reuse.
			// 
			UIElementsCollection oldElements = this.childElementsCollection;
			// The old collection is detached so that ChildElements starts empty, while oldElements
			// is kept for reuse.
			if (this.childElementsCollection != null)
				this.childElementsCollection = null;

			// Reuses the previous DateTimeEditorUIElement if one exists. Passing true lets the
			// element itself check whether editor attributes such as MinDate or MaxDate have
			// changed.
			DateTimeEditorUIElement embeddableUIElement = (DateTimeEditorUIElement)UIElement.ExtractExistingElement(oldElements, typeof(DateTimeEditorUIElement), true); 
			// This is set to true, because the EmbeddableUIElement should determine if
			// it was 'dirtied' and not assume that it's valid. There is a function in the DateTimeEditorUIElement
			// called ReinitializeElementAttributes which determines if one of the attributes of the editor is dirty
			// and this would not even get called unless this was called. This would cause us to miss this
			// DateTime editor's MinDate and MaxDateTime change.

			// Create the element. This EmbeddableUIElement classes added to the right and embedds the editors UI element
			EmbeddableUIElementBase element = ((EmbeddableEditorBase)ultraDateTimeEditor.DateTimeEditor).GetEmbeddableElement(this,
				ultraDateTimeEditor.Owner, ultraDateTimeEditor, this.ShouldDisplayDropdown || this.ShouldDisplaySpinButtons, false, true, embeddableUIElement);

			// The single child fills the whole area inside the borders.
			element.Rect = this.RectInsideBorders;

			this.ChildElements.Add(element);
		}

		/// <summary>
		/// Initialize the Appearance for this UIElement
		/// </summary>
		protected override void InitAppearance(ref AppearanceData appearance,  ref AppearancePropFlags requestedProps)
		{
			// Uses a direct cast, so this element must only ever be hosted by an
			// UltraDateTimeEditor.
			UltraDateTimeEditor control = (UltraDateTimeEditor)this.Control;
			control.ResolveAppearance(ref appearance, ref requestedProps);
		}

		/// <summary>
		/// Called prior to the ui element processing a mouse event. 
		/// </summary>
		/// <param name="msgInfo"></param>
		protected override bool OnPreMouseDown(ref MouseMessageInfo msgInfo)
		{
			UltraDateTimeEditor ultraDateTimeEditor = this.Control as UltraDateTimeEditor;

            DateTimeEditorUIElement element = this.GetDescendant(typeof(DateTimeEditorUIElement)) as DateTimeEditorUIElement;

            // Clicking the element enters edit mode before the click is processed, so the first
            // click already reaches an editor that is in edit mode.
            if (element != null && !element.Editor.IsInEditMode)
            {
                element.Editor.EnterEditMode(element);

                // we need to make the owner know that they are entering edit mode.
                //
                element.Owner.OnEnterEditor(element.Editor);

                // Focus moves to the control so that keyboard input goes to the editor that is now
                // in edit mode.
                ultraDateTimeEditor.Focus();
            }

			// no need to hit test our children here
			// 
			return false;
		}

		/// <summary>
		/// Called when the mouse enters the element. Override if necessary.
		/// </summary>
        protected override void OnMouseEnter()
        {
            // The flag is set before the children are dirtied so that IsMouseOverElement is
            // already true when the layout is redone.
            mouseOver = true;

            UltraDateTimeEditor ultraDateTimeEditor = this.Control as UltraDateTimeEditor;

            // Only styles whose buttons depend on the mouse position, or AlwaysInEditMode, need a
            // relayout.
            if (ultraDateTimeEditor.DropDownButtonDisplayStyle == ButtonDisplayStyle.OnMouseEnter || ultraDateTimeEditor.SpinButtonDisplayStyle == ButtonDisplayStyle.OnMouseEnter || ultraDateTimeEditor.AlwaysInEditMode)
            {
                // Need to dirty the child elements so that the editors will be re-created in Position elements
                // if they have to have the button show
                this.DirtyChildElements();
            }

            // Continue processing
            base.OnMouseEnter();
        }

		/// <summary>
		/// Called when the mouse leaves the element. Override if necessary.
		/// </summary>
		protected override void OnMouseLeave()
		{
			// Cleared first so that the relayout triggered below hides the mouse-over buttons.
			mouseOver = false;

            UltraDateTimeEditor ultraDateTimeEditor = this.Control as UltraDateTimeEditor;

            if (ultraDateTimeEditor.DropDownButtonDisplayStyle == ButtonDisplayStyle.OnMouseEnter || ultraDateTimeEditor.SpinButtonDisplayStyle == ButtonDisplayStyle.OnMouseEnter || ultraDateTimeEditor.AlwaysInEditMode)
            {
                // Need to dirty the child elements so that the editors will be re-created in Position elements
                // if they have to have the button hidden
                this.DirtyChildElements();
            }

            // Continue processing
            base.OnMouseLeave();
		}

		#region Functions

		/// <summary>
		/// Determines whether the button could or should be displayed. 
		/// </summary>
        internal bool ShouldDisplayDropdown
        {
            get
            {
                UltraDateTimeEditor ultraDateTimeEditor = this.Control as UltraDateTimeEditor;

                // Always and Never are fixed. OnMouseEnter also shows the button while in edit
                // mode or in design mode. Any other style hides it.
                if (ultraDateTimeEditor.DropDownButtonDisplayStyle == ButtonDisplayStyle.Always)
                    return true;
                if (ultraDateTimeEditor.DropDownButtonDisplayStyle == ButtonDisplayStyle.Never)
                    return false;

                if (ultraDateTimeEditor.DropDownButtonDisplayStyle == ButtonDisplayStyle.OnMouseEnter)
                    return this.IsMouseOverElement ||
                        // From the old logic
                        ultraDateTimeEditor.DateTimeEditor.IsInEditMode || ultraDateTimeEditor.IsDesignMode;

                return false;
            }
        } // ShouldDisplayDropdown
        
		/// <summary>
		/// Determines whether the spin buttons could or should be displayed. 
		/// </summary>
        internal bool ShouldDisplaySpinButtons
        {
            get
            {
                UltraDateTimeEditor ultraDateTimeEditor = this.Control as UltraDateTimeEditor;

                // Uses the same rules as ShouldDisplayDropdown, but reads SpinButtonDisplayStyle
                // instead.
                if (ultraDateTimeEditor.SpinButtonDisplayStyle == ButtonDisplayStyle.Always)
                    return true;

                if (ultraDateTimeEditor.SpinButtonDisplayStyle == ButtonDisplayStyle.Never)
                    return false;

                if (ultraDateTimeEditor.SpinButtonDisplayStyle == ButtonDisplayStyle.OnMouseEnter)
                    return this.IsMouseOverElement ||
                        // From the old logic
                        ultraDateTimeEditor.DateTimeEditor.IsInEditMode || ultraDateTimeEditor.IsDesignMode;

                return false;
            }
        } // ShouldDisplaySpinButtons

        internal bool IsMouseOverElement
        {
            get
            {
                // Hot tracking on the embedded child takes priority; the local flag is used only
                // before a child exists.
                if (this.EmbeddableElement != null)
                    return this.EmbeddableElement.IsHotTracking;

                return mouseOver;
            }
        }

        internal EmbeddableUIElementBase EmbeddableElement
        {
            get
            {
                // Searches the element tree on every call; returns null until
                // PositionChildElements has added the child.
                return this.GetDescendant(typeof(EmbeddableUIElementBase)) as EmbeddableUIElementBase;
            }
        }

		#endregion Functions

	}
}
