namespace Infragistics.Win.UltraWinEditors
{
	using System.Windows.Forms;

	/// <summary>
	/// 	UltraTextEditor UI element
	/// </summary>
	public class UltraTextEditorUIElement : ControlUIElementBase
	{
		bool mouseOver;

		public UltraTextEditorUIElement( UltraTextEditor ultraTextEditor ) : base( ultraTextEditor, ultraTextEditor )
		{
		}

		/// <summary>
		/// 	Called when the child elements should be re-positioned since the rect has changed
		/// 	on the container.
		/// </summary>
		protected override void PositionChildElements()
		{
			UltraTextEditor control = this.Control as UltraTextEditor;

			// The old children are detached so the existing text element can be extracted and
			// reused.
			UIElementsCollection oldChildren = this.childElementsCollection;
			if ( this.childElementsCollection != null )
				this.childElementsCollection = null;

			// Get the existing element, if possible.
			//
			EditorWithTextUIElement oldElement = (EditorWithTextUIElement)
				UIElement.ExtractExistingElement( oldChildren, typeof(EditorWithTextUIElement), true );

            // We need to track whether it was created now so we can hook into the
            // mouse events for the editorWithTextUIElement now instead of on every
            // border change.


			bool hookIntoEmbeddableEvents = null == oldElement;

            
			EditorWithTextUIElement editorWithTextUIElement = control.ControlEditor.GetEmbeddableElement(
				this, 
				control.Owner,
				control, 
				false,
				false,
				true,
				oldElement ) as EditorWithTextUIElement;

			// Position the element.
			//
			editorWithTextUIElement.Rect = this.RectInsideBorders;

			this.ChildElements.Add( editorWithTextUIElement );

			if ( hookIntoEmbeddableEvents )
			{
				control.HookIntoEditorMouseEvents( editorWithTextUIElement );
			}
		}

		/// <summary>
		/// 	Called when the element needs to initialize the appearance.
		/// </summary>
		/// <param name="appearance"></param>
		/// <param name="requestedProps"></param>
		protected override void InitAppearance( ref Infragistics.Win.AppearanceData appearance
			, ref Infragistics.Win.AppearancePropFlags requestedProps )
		{
			UltraTextEditor uln = (UltraTextEditor)this.Control;
			uln.ResolveAppearance( ref appearance, ref requestedProps );
		}

		protected override bool OnPreMouseDown( ref Infragistics.Win.MouseMessageInfo msgInfo )
		{
			UltraTextEditor control = this.Control as UltraTextEditor;
			// While the control is bypassing mouse handling, the press is reported handled and
			// base processing is skipped.
			if ( null != control && control.BypassMouseHandling )
				return true;
				 
			return base.OnPreMouseDown( ref msgInfo );
		}

		protected override bool OnMouseUp( System.Windows.Forms.MouseEventArgs e )
		{
			UltraTextEditor control = this.Control as UltraTextEditor;
			if ( null != control && control.BypassMouseHandling )
				return true;
				 
			return base.OnMouseUp( e );
		}

        public override Border3DSide BorderSides
        {
            // A border is drawn on all four sides.
            get { return Border3DSide.All; }
        }


        // When the AlwaysInEditMode setting is set and the appearance indicates hot tracking,
        // then the editor must be hot tracked all the time. If we don't do this, the border
        // still works as if the editor is hot tracked, but the contents (text, image) do not
        // change their appearance.
        //
        protected override void OnMouseEnter()
        {                       
            mouseOver = true;

			UltraTextEditor control = this.Control as UltraTextEditor;

			// With AlwaysInEditMode the children are redrawn on enter and leave so the contents
			// follow hot tracking as well as the border.
			if ( control.AlwaysInEditMode )
				DirtyChildElements();

			base.OnMouseEnter();
        }

		protected override void OnMouseLeave()
		{
			mouseOver = false;

			UltraTextEditor control = this.Control as UltraTextEditor;

			if ( control.AlwaysInEditMode )
				DirtyChildElements();

			base.OnMouseLeave();
		}

		internal bool IsMouseOverElement
		{
			get
			{
				// The embeddable element's hot tracking state wins when one exists; the local flag
				// is only the fallback.
				if ( null != this.EmbeddableElement )
					return this.EmbeddableElement.IsHotTracking;

				return this.mouseOver;
			}
		}

		internal EmbeddableUIElementBase EmbeddableElement
		{
			get
			{
				return this.GetDescendant( typeof( EmbeddableUIElementBase ) ) as EmbeddableUIElementBase;
			}
		}
	}
}
