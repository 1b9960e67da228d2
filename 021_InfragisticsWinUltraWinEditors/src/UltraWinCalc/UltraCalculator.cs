/*
 * Implements a calculator control whose pad of WinForms Buttons feeds a CalculatorEngine and whose
 * read-only TextBox shows the engine's DisplayString. The static pad table gives each button's key
 * and grid cell, and TypeOf maps each key to a CalculatorButtonType. OnCreateControl builds the
 * table, the buttons and the display once. A click passes the matching CalculatorButton to
 * OnCalcButtonClick, which pushes it into the engine and then copies the new display string.
 * CalculatorButton also carries an optional caption and lazily created appearances, and the
 * event-argument classes carry cancelable data about clicks and calculations.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using Infragistics.Shared;
using Infragistics.Win;

namespace Infragistics.Win.UltraWinEditors.UltraWinCalc
{
	#region Calculator buttons

	/// <summary>
	/// What pressing a calculator button does.
	/// </summary>
	public enum CalculatorButtonType
	{
		Numeric,
		Operator,
		OperatorImmediateAction,
		OperatorPerformImmediateThenPendingCalculations,
		OperatorPerformPendingCalculations,
		ActionButton
	}

	/// <summary>
	/// A calculator button: its key (digit, operator or action name), its kind and its caption.
	/// </summary>
	public class CalculatorButton
	{
		private string key;
		private CalculatorButtonType type;
		private string text;
		private bool visible = true;
		private AppearanceHolder appearance = null;
		private AppearanceHolder hotTrackingAppearance = null;

		public CalculatorButton( string key, CalculatorButtonType type )
		{
			this.key = key;
			this.type = type;
		}

		public string Key { get { return this.key; } set { this.key = value; } }
		/// <summary>
		/// Fixed at construction, while Key can still be changed.
		/// </summary>
		public CalculatorButtonType Type { get { return this.type; } }
		/// <summary>
		/// A caption that was never set, or was set to null, falls back to the key: new
		/// CalculatorButton("7", CalculatorButtonType.Numeric).Text is "7".
		/// </summary>
		public string Text { get { return this.text != null ? this.text : this.key; } set { this.text = value; } }
		public bool Visible { get { return this.visible; } set { this.visible = value; } }

		public AppearanceBase Appearance
		{
			// Reading the property creates the holder; ResolveAppearance tests the field instead,
			// so resolving never creates one.
			get { if ( this.appearance == null ) this.appearance = new AppearanceHolder(); return this.appearance.Appearance; }
		}

		public AppearanceBase HotTrackingAppearance
		{
			get { if ( this.hotTrackingAppearance == null ) this.hotTrackingAppearance = new AppearanceHolder(); return this.hotTrackingAppearance.Appearance; }
		}

		internal void ResolveAppearance( UIElement element, ref AppearanceData appearance, ref AppearancePropFlags requestedProps )
		{
			// Leaves appearance and requestedProps untouched unless an appearance was created and
			// holds data.
			if ( this.appearance != null && this.appearance.HasAppearance )
				this.appearance.Appearance.MergeData( ref appearance, ref requestedProps );
		}

		internal void ResolveHotTrackingAppearance( UIElement element, ref AppearanceData appearance, ref AppearancePropFlags requestedProps )
		{
			if ( this.hotTrackingAppearance != null && this.hotTrackingAppearance.HasAppearance )
				this.hotTrackingAppearance.Appearance.MergeData( ref appearance, ref requestedProps );
		}
	}

	#endregion // Calculator buttons

	#region Event arguments

	public class OnBeforeButtonClickedEventArgs : CancelEventArgs
	{
		/// <summary>
		/// Cancel comes from CancelEventArgs; the button itself may also be replaced.
		/// </summary>
		public OnBeforeButtonClickedEventArgs( CalculatorButton button ) { this.Button = button; }
		public CalculatorButton Button { get; set; }
	}
	public delegate void BeforeButtonClickedEventHandler( object sender, OnBeforeButtonClickedEventArgs e );

	public class OnCalculatePendingEventArgs : CancelEventArgs
	{
		/// <summary>
		/// Both operand strings are writable after construction, while the operator key is fixed.
		/// </summary>
		public OnCalculatePendingEventArgs( string currentValue, string previousValue, string operatorKey )
		{
			this.CurrentValue = currentValue;
			this.PreviousValue = previousValue;
			this.Operator = operatorKey;
		}
		public string CurrentValue { get; set; }
		public string PreviousValue { get; set; }
		public string Operator { get; private set; }
	}
	public delegate void BeforeCalculatePendingEventHandler( object sender, OnCalculatePendingEventArgs e );

	public class OnCalculateImmediateEventArgs : CancelEventArgs
	{
		public OnCalculateImmediateEventArgs( string currentValue, string operation )
		{
			this.CurrentValue = currentValue;
			this.Operation = operation;
		}
		public string CurrentValue { get; set; }
		public string Operation { get; private set; }
	}
	public delegate void BeforeCalculateImmediateEventHandler( object sender, OnCalculateImmediateEventArgs e );

	public class OnDefaultCalculationFailEventArgs : CancelEventArgs
	{
		/// <summary>
		/// Only the message can be changed; the values and operation are fixed at construction.
		/// </summary>
		public OnDefaultCalculationFailEventArgs( string errMsg, string[] values, string operation )
		{
			this.ErrMsg = errMsg;
			this.Values = values;
			this.Operation = operation;
		}
		public string ErrMsg { get; set; }
		public string[] Values { get; private set; }
		public string Operation { get; private set; }
	}
	public delegate void BeforeDefaultCalculationFailEventHandler( object sender, OnDefaultCalculationFailEventArgs e );

	#endregion // Event arguments

	/// <summary>
	/// A calculator: a display over a pad of buttons, each pushed into a CalculatorEngine. The pad is
	/// made of plain Buttons and the display is a read-only TextBox.
	/// </summary>
	[LicenseProvider(typeof(UltraLicenseProvider))]
	[UltraLicense("UltraCalculator")]
	public class UltraCalculator : UltraControlBase, IUltraLicensedComponent
	{
		/// <summary>
		/// Each string is both a button key and, through TypeOf, its kind; its row and column index
		/// give its cell. Rows hold five keys except the last, which has two, so cells 2 to 4 of
		/// that row stay empty.
		/// </summary>
		private static readonly string[][] pad = new string[][]
		{
			new string[] { "MC", "Backspace", "CE", "C", "sqrt" },
			new string[] { "MR", "7", "8", "9", "/" },
			new string[] { "MS", "4", "5", "6", "*" },
			new string[] { "M+", "1", "2", "3", "-" },
			new string[] { "+/-", "0", ".", "%", "+" },
			new string[] { "1/x", "=" }
		};

		private UltraLicense license = null;
		/// <summary>
		/// The one engine for the control's life; Engine hands out this same instance, but the
		/// display text is only refreshed by OnCalcButtonClick and at creation.
		/// </summary>
		private readonly CalculatorEngine engine = new CalculatorEngine();
		/// <summary>
		/// Null until OnCreateControl; its null test also tells whether the pad has been built.
		/// </summary>
		private TextBox display = null;
		private AppearanceHolder editAppearance = null;
		private bool showFocus = true;

		public UltraCalculator()
		{
			// As with the other editors, only a missing licence file is tolerated.
			try
			{
				this.license = LicenseManager.Validate( typeof(UltraCalculator), this ) as UltraLicense;
			}
			catch ( FileNotFoundException )
			{
			}
		}

		public CalculatorEngine Engine { get { return this.engine; } }

		/// <summary>The value shown.</summary>
		public decimal Value { get { return this.engine.DisplayValue; } }

		public bool ShowFocus { get { return this.showFocus; } set { this.showFocus = value; } }

		public AppearanceBase EditAppearance
		{
			get { if ( this.editAppearance == null ) this.editAppearance = new AppearanceHolder(); return this.editAppearance.Appearance; }
		}

		internal void ResolveEditAppearance( ref AppearanceData appearance, ref AppearancePropFlags requestedProps )
		{
			// The edit appearance is merged before the control's own appearance.
			if ( this.editAppearance != null && this.editAppearance.HasAppearance )
				this.editAppearance.Appearance.MergeData( ref appearance, ref requestedProps );
			if ( this.HasAppearance )
				this.Appearance.MergeData( ref appearance, ref requestedProps );
		}

		/// <summary>A button was clicked: it is pushed into the engine and the display updated.</summary>
		internal void OnCalcButtonClick( CalculatorButton button )
		{
			// The engine is updated first so the display shows its state after this button; before
			// the control is created the engine still changes but nothing is shown.
			this.engine.PushButton( button );
			if ( this.display != null )
				this.display.Text = this.engine.DisplayString;
		}

		private static CalculatorButtonType TypeOf( string key )
		{
			// Any key not listed is Numeric, which covers the digits and ".": "7" and "." give
			// Numeric, "sqrt" gives OperatorImmediateAction and "=" gives
			// OperatorPerformPendingCalculations.
			switch ( key )
			{
				case "+": case "-": case "*": case "/": return CalculatorButtonType.Operator;
				case "sqrt": case "%": case "1/x": case "+/-": return CalculatorButtonType.OperatorImmediateAction;
				case "=": return CalculatorButtonType.OperatorPerformPendingCalculations;
				case "MC": case "MR": case "MS": case "M+": case "Backspace": case "C": case "CE": return CalculatorButtonType.ActionButton;
				default: return CalculatorButtonType.Numeric;
			}
		}

		protected override void OnCreateControl()
		{
			if ( this.display == null )
			{
				TableLayoutPanel table = new TableLayoutPanel();
				table.Dock = DockStyle.Fill;
				// Five columns fit the widest row; RowCount is pad.Length, which is 6.
				table.ColumnCount = 5;
				table.RowCount = pad.Length;
				for ( int row = 0; row < pad.Length; row++ )
				{
					for ( int col = 0; col < pad[ row ].Length; col++ )
					{
						// calcButton is declared inside the loop body, so each Click lambda
						// captures its own CalculatorButton.
						CalculatorButton calcButton = new CalculatorButton( pad[ row ][ col ], TypeOf( pad[ row ][ col ] ) );
						Button button = new Button();
						// Only the caption is shortened; the CalculatorButton keeps the key
						// "Backspace" for the engine.
						button.Text = calcButton.Text == "Backspace" ? "<-" : calcButton.Text;
						button.Dock = DockStyle.Fill;
						button.Click += delegate { this.OnCalcButtonClick( calcButton ); };
						table.Controls.Add( button, col, row );
					}
				}
				this.display = new TextBox();
				this.display.Dock = DockStyle.Top;
				this.display.ReadOnly = true;
				this.display.TextAlign = HorizontalAlignment.Right;
				this.display.Text = this.engine.DisplayString;
				// The table is added first so it gets index 0 in Controls; WinForms docks in
				// reverse z-order, so the Top display is placed first and the table fills the
				// space left below it.
				this.Controls.Add( table );
				this.Controls.Add( this.display );
			}
			base.OnCreateControl();
		}

		protected override Size DefaultSize { get { return new Size( 220, 200 ); } }

		UltraLicense IUltraLicensedComponent.License { get { return this.license; } }
	}
}
