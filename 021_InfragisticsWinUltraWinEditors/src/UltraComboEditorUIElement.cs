using System.Windows.Forms;
using Infragistics.Shared;

namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// UIElement for the UltraComboEditor.
	/// </summary>
	public class UltraComboEditorUIElement : ControlUIElementBase
	{
		/// <summary>
		/// Initializes a new instance of the <see cref="ControlUIElementBase"/> class.
		/// </summary>
		/// <param name="ultraComboEditor">The UltraComboEditor control to use to derive UI Element Information</param>
		public UltraComboEditorUIElement(UltraComboEditor ultraComboEditor)
			:base( ultraComboEditor, ultraComboEditor )
		{
		}

		/// <summary>
		/// Abstract method that is called after the element has been positioned that can be
		/// used to position any child elements. 
		/// </summary>
		protected override void PositionChildElements()
		{
			UltraComboEditor comboEditor = this.Control as UltraComboEditor;

			// The old children are detached first so the existing editor element can be pulled out
			// of them and reused instead of rebuilt.
			UIElementsCollection existingElements = childElementsCollection;
			if (childElementsCollection != null)
				childElementsCollection = null;

			EditorWithComboUIElement editorElement = (EditorWithComboUIElement)ExtractExistingElement(
				existingElements, typeof(EditorWithComboUIElement), true);

			// Recorded before GetEmbeddableElement replaces the reference, so mouse events are
			// hooked only once per new element, not on every layout pass.
			bool createdNewEditorElement = (editorElement == null);

			editorElement = comboEditor.EditorWithCombo.GetEmbeddableElement(this, comboEditor.Owner, comboEditor,
				this.ShouldDisplayDropdown, false, true, editorElement) as EditorWithComboUIElement;
				
			// The editor fills the area inside this element's borders.
			editorElement.Rect = this.RectInsideBorders;

			this.ChildElements.Add(editorElement);

			if (createdNewEditorElement)
				comboEditor.HookIntoEditorMouseEvents(editorElement);
		}

		/// <summary>
		/// Initializes the resolved appearance.
		/// </summary>
		/// <param name="appearance">Reference to the appearance struct that is to be initialized.</param>
		/// <param name="requestedProps">Reference to the requested props.</param>
		protected override void InitAppearance(ref AppearanceData appearance, ref AppearancePropFlags requestedProps)
		{
			UltraComboEditor ultraEditor = (UltraComboEditor)this.Control;
			ultraEditor.ResolveAppearance( ref appearance, ref requestedProps );
		}

		/// <summary>
		/// Called when the element recieves a mouse down msg. Lets derived class
		/// check whether the msg should be reposted  to a child element.
		/// </summary>
		/// <returns>
		/// true if the caller should stop processing the event, 
		/// false if processing should continue.</returns>
		protected override bool OnPreMouseDown(ref MouseMessageInfo msgInfo)
		{
			UltraComboEditor editor = this.Control as UltraComboEditor;
			// Returning true stops the mouse down from reaching child elements while the control
			// bypasses mouse handling.
			if (editor != null && editor.BypassMouseHandling)
				return true;			

			return base.OnPreMouseDown(ref msgInfo);
		}
		
		/// <summary>
		/// This method is called when the left mouse button is released while 
		/// this element has captured the mouse.
		/// </summary>
		/// <returns>Returns true if the message should be 'eaten', e.g. end the 
		/// capture and not be sent to the underlying control. By default returns 
		/// false.</returns>
		protected override bool OnMouseUp(MouseEventArgs e)
		{
			UltraComboEditor ultraComboEditor = (UltraComboEditor)this.Control;
			// Same bypass as mouse down, so a release is eaten whenever its press was ignored.
			if (ultraComboEditor != null && ultraComboEditor.BypassMouseHandling)
				return true;

			return base.OnMouseUp(e);
		}

		/// <summary>
		/// Called when the mouse has entered the element.
		/// </summary>
		protected override void OnMouseEnter()
		{	
			// The flag is set before the children are dirtied because ShouldDisplayDropdown reads
			// it when the children are rebuilt.
			this.mouseOver = true;
			UltraComboEditor editor = this.Control as UltraComboEditor;
			if (editor.DropDownButtonDisplayStyle == ButtonDisplayStyle.OnMouseEnter )
				this.DirtyChildElements(true);

			base.OnMouseEnter ();
		}

		/// <summary>
		/// Called when the mouse has left the element.
		/// </summary>
		protected override void OnMouseLeave()
		{	
			this.mouseOver = false;
			UltraComboEditor editor = this.Control as UltraComboEditor;
			// In AlwaysInEditMode the children are dirtied on leave as well, so the hot-tracked
			// active look drawn by DrawAsActive is cleared.
			if (editor.DropDownButtonDisplayStyle == ButtonDisplayStyle.OnMouseEnter ||
				editor.AlwaysInEditMode)
				this.DirtyChildElements(true);

			base.OnMouseLeave ();
		}

		/// <summary>
		/// Specifies the Border3D sides for system drawn borders.
		/// </summary>
		public override Border3DSide BorderSides
		{
			get
			{
				return Border3DSide.All;
			}
		}

		/// <summary>
		/// Returns whether the dropdown button should be displayed or not,
		/// based on the DropDownButtonDisplayStyle, design mode, mouse and edit state.
		/// </summary>
		internal bool ShouldDisplayDropdown 
		{
			get
			{
				UltraComboEditor ce = this.Control as UltraComboEditor;

				// if in design mode and display style is not Never
				// always show the button so the designer can see it
				if ( ce.IsDesignMode && 
					ce.DropDownButtonDisplayStyle != ButtonDisplayStyle.Never )
					return true;

				// if always
				if ( ce.DropDownButtonDisplayStyle == ButtonDisplayStyle.Always )
					return true;

				// if style is never
				if ( ce.DropDownButtonDisplayStyle == ButtonDisplayStyle.Never )
					return false;
				
				// if on mouse enter, return the mouseOver || edit mode / focus state
				if ( ce.DropDownButtonDisplayStyle == ButtonDisplayStyle.OnMouseEnter )
				{
					// Once the editor element exists, its edit mode counts as well as hover;
					// before that, the control's focus is used instead.
					EditorWithComboUIElement editor = this.GetDescendant(typeof(EditorWithComboUIElement)) as EditorWithComboUIElement;
					if ( editor != null )
						return this.mouseOver || editor.Editor.IsInEditMode;
					
					return mouseOver || Control.ContainsFocus ;
				}
				
				// let it take default action
				return true;
			
			}
		}

		internal bool IsMouseOverElement
		{
			get
			{
				// The embeddable child tracks hover itself once it exists, and this element's flag
				// covers only the time before that.
				if (this.EmbeddableElement != null)
					return this.EmbeddableElement.IsHotTracking;
				else
					return this.mouseOver;
			}
		}
		
		internal EmbeddableUIElementBase EmbeddableElement
		{
			get { return this.GetDescendant( typeof( EmbeddableUIElementBase ) ) as EmbeddableUIElementBase; }
		}

		private bool mouseOver = false;
	}
}
