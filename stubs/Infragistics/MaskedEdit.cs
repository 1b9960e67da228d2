// Stand-in for Infragistics.Win.UltraWinMaskedEdit: the masked editor the numeric and currency controls use, and its enumerations.
using System;
using System.Collections;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinMaskedEdit
{
    public enum MaskMode { Raw, IncludeLiterals, IncludePromptChars, IncludeBoth, IncludeLiteralsWithPadding }
    [Flags] public enum MaskedEditState { None = 0, IsInEditMode = 1, FirstCharacter = 2, LastCharacter = 4, Selected = 8, Multiline = 16 }
    public enum MaskedEditAction { None, NextCharacter, PrevCharacter, FirstCharacter, LastCharacter, SelectAll, Delete, Backspace, Copy, Cut, Paste, Undo }

    public class KeyActionMappings : CollectionBase { }

    public class EditorWithMaskEmbeddableUIElement : EmbeddableUIElementBase
    {
        public EditorWithMaskEmbeddableUIElement(UIElement parent, EmbeddableEditorOwnerBase owner, EmbeddableEditorBase editor, object ownerContext) : base(parent, owner, editor, ownerContext) { }
    }

    /// <summary>A masked text editor; its text and selection are those of the owner control's input box.</summary>
    public class EditorWithMask : EmbeddableEditorBase
    {
        private readonly KeyActionMappings keyActionMappings = new KeyActionMappings();
        public EditorWithMask() { }
        public EditorWithMask(EmbeddableEditorOwnerBase owner) : base(owner) { }

        private TextBox Box
        {
            get
            {
                Control c = DefaultOwner == null ? null : DefaultOwner.GetControl(null);
                if (c == null) return null;
                foreach (Control child in c.Controls) if (child is TextBox) return (TextBox)child;
                return null;
            }
        }
        /// <summary>The editor edits while its owner's input box has the focus.</summary>
        public override bool IsInEditMode { get { TextBox b = Box; return b != null && b.Focused; } }
        public string SelectedText { get { TextBox b = Box; return b == null ? string.Empty : b.SelectedText; } set { TextBox b = Box; if (b != null) b.SelectedText = value; } }
        public int SelectionStart { get { TextBox b = Box; return b == null ? 0 : b.SelectionStart; } set { TextBox b = Box; if (b != null) b.SelectionStart = value; } }
        public int SelectionLength { get { TextBox b = Box; return b == null ? 0 : b.SelectionLength; } set { TextBox b = Box; if (b != null) b.SelectionLength = value; } }
        /// <summary>
        /// The mode is ignored and the box's text comes back as typed, whereas the real editor
        /// builds the text by the mode, leaving literals and prompt characters out for Raw.
        /// </summary>
        public string GetText(MaskMode mode) { TextBox b = Box; return b == null ? string.Empty : b.Text; }
        public void SetText(string text) { TextBox b = Box; if (b != null) b.Text = text; }
        public MaskedEditState CurrentState { get { return IsInEditMode ? MaskedEditState.IsInEditMode : MaskedEditState.None; } }
        public KeyActionMappings KeyActionMappings { get { return keyActionMappings; } }
        public bool PerformAction(MaskedEditAction action, bool shift, bool control)
        {
            TextBox b = Box;
            if (b == null) return false;
            switch (action)
            {
                case MaskedEditAction.SelectAll: b.SelectAll(); return true;
                case MaskedEditAction.Copy: b.Copy(); return true;
                case MaskedEditAction.Cut: b.Cut(); return true;
                case MaskedEditAction.Paste: b.Paste(); return true;
                case MaskedEditAction.Undo: b.Undo(); return true;
                // Navigation and deletion actions such as NextCharacter, Delete and Backspace do
                // nothing in this stub and give false, unlike the real editor, which carries them
                // out.
                default: return false;
            }
        }
        public void Copy() { TextBox b = Box; if (b != null) b.Copy(); }
        public void Cut() { TextBox b = Box; if (b != null) b.Cut(); }
        public void Paste() { TextBox b = Box; if (b != null) b.Paste(); }
        public override EmbeddableUIElementBase GetEmbeddableElement(UIElement parent, EmbeddableEditorOwnerBase owner, object ownerContext, EmbeddableUIElementBase previousElement)
        {
            EditorWithMaskEmbeddableUIElement e = previousElement as EditorWithMaskEmbeddableUIElement ?? new EditorWithMaskEmbeddableUIElement(parent, owner, this, ownerContext);
            e.Parent = parent; e.Owner = owner; e.OwnerContext = ownerContext;
            return e;
        }
    }
}
