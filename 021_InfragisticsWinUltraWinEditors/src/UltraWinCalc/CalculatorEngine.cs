#region Using directives

using System;
using System.Collections;
using System.Windows.Forms;
using System.Globalization;
using Microsoft.VisualBasic;
using Infragistics.Shared;

#endregion

namespace Infragistics.Win.UltraWinEditors.UltraWinCalc
{
	/// <summary>
	/// The calculator engine class is the base for all calculator engines developed for Ultra CALC.
	/// </summary>
	/// <remarks>
	/// <para>
	/// See the Reference section for a detailed description of all features supported by the engine.
	/// </para>
	/// </remarks>
	public class CalculatorEngine
	{
		#region Implementation fields

		private string				decimalSymbol				= ".";
		private bool				autoDetectDecimalSymbol		= true;
		private string				groupSymbol					= ",";
 		private bool				autoDetectGroupSymbol		= true;
	
		private int					groupSize					= 3;
		private bool				digitGrouping				= true;

		private bool				calculationPerformed;

		private ArrayList			buttonArrayList;
		/// <summary>
		/// An empty Key on these two fields means there is nothing to repeat on '='.
		/// </summary>
		private CalculatorButton	lastUsedPendingCalculationOperator = new CalculatorButton( "", CalculatorButtonType.Operator );
		private CalculatorButton	lastPendingValue = new CalculatorButton( "", CalculatorButtonType.Numeric );

		private bool			    errorHasOccured	= false;
		private string				errorText  = "";

		private CalculatorButton	memoryValue		= new CalculatorButton("", CalculatorButtonType.Numeric);

		/// <summary>
		/// Holds 1 or -1. It tracks +/- toggles separately from the stored key.
		/// </summary>
		private int					dummySignValue = 1;

		private CalculatorButton	lastButtonPushed;

		
		#endregion // Implementation fields

		#region Constructor

		/// <summary>
		/// Class constructor
		/// </summary>
		public CalculatorEngine()
		{
			
		}

		#endregion // Constructor

		#region Public Properties
	
		/// <summary>
		/// Returns and sets the character to use to group numbers for display in the editing area
		/// </summary>
		/// <remarks>
		/// <para>If AutoDetectGroupSymbol is set to true then this property always returns the current culture symbol.</para>
		/// </remarks>
		public string GroupSymbol
		{
			get
			{
				if (autoDetectGroupSymbol == true)
				{
					// Auto-detect reads the currency group separator of the current culture.
					// ShouldSerializeGroupSymbol compares against the number group separator
					// instead.
					return NumberFormatInfo.CurrentInfo.CurrencyGroupSeparator;
				}
				else
				{
					return this.groupSymbol;
				}	
			}
			set
			{
				groupSymbol = value;
			}
		}

		/// <summary>
		/// Determines whether the engine should get the groupsymbol from the current culture
		/// </summary>
		/// <remarks>
		/// <para>Default value is true.</para></remarks>
		public bool AutoDetectGroupSymbol
		{
			get
			{
				return autoDetectGroupSymbol;
			}
			set
			{
				autoDetectGroupSymbol = value;
			}
		}

		/// <summary>
		/// Determines the decimal point character to use.
		/// </summary>
		/// <remarks>
		/// <para>If AutoDetectDecimalSymbol is set to true then this property is always set to use the current culture character.</para></remarks>
		public string DecimalSymbol
		{
			get
			{
				if (autoDetectDecimalSymbol == true)
				{
					// Auto-detect reads the currency decimal separator of the current culture.
					// ShouldSerializeDecimalSymbol compares against the number decimal separator
					// instead.
					return NumberFormatInfo.CurrentInfo.CurrencyDecimalSeparator;
				}
				else
				{
					return decimalSymbol;
				}	
			}
			set
			{
				this.decimalSymbol = value;
			}
		}

		/// <summary>
		/// Determines whether the engine should always get the decimalsymbol from the current culture.
		/// </summary>
		/// <remarks>
		/// <para>Default value is true.</para></remarks>
		public bool AutoDetectDecimalSymbol
		{
			get
			{
				return autoDetectDecimalSymbol;
			}
			set
			{
				autoDetectDecimalSymbol = value;
			}
		}

		/// <summary>
		/// Determines how many digits to be placed on each side of the group symbol
		/// </summary>
		public int GroupSize
		{
			get
			{
				return groupSize;
			}
			set
			{
				// A GroupSize of 0 is accepted and turns grouping off (see FormatDisplayString).
				if ( value < 0 )
				{
					throw new ArgumentException( SR.GetString("LER_UltraWinCalculator_GroupSize_Exception") );
				}

				groupSize = value;
			}
		}

		/// <summary>
		/// Returns the string that would typically be displayed to a user interface.
		/// </summary>
		public string DisplayString
		{
			get
			{
				if (this.errorHasOccured == true)
				{
					return this.errorText;
				}
				else
				{
					// Search through the ButtonArrayList to find the numeric.
					//
					for ( int i = 0; i < this.ButtonArrayList.Count; i ++ )
					{
						if ( ((CalculatorButton)this.ButtonArrayList[i]).Type == CalculatorButtonType.Numeric )			
							return FormatDisplayString( ((CalculatorButton)this.ButtonArrayList[i]).Key );			
					}
				}

				// Return 0 with the current decimal symbol appended.
				//
				return "0" + this.DecimalSymbol;
			}
		}

		/// <summary>
		/// Determines whether number grouping should be used or not.
		/// </summary>
		/// <remarks>
		/// <para>Default value is set to true.</para></remarks>
		public bool DigitGrouping
		{
			get
			{
				return digitGrouping;
			}
			set
			{
				digitGrouping = value;
			}
		}

		/// <summary>
		/// Returns a decimal type representation of the current value.
		/// </summary>  
		public decimal DisplayValue
		{
			get
			{
				try 
				{
					if (CurrentValue != null && CurrentValue.Key.Length > 0)
					{
						// Keys are stored in invariant form, so parsing uses the invariant
						// provider, not the display symbols.
						return decimal.Parse( CurrentValue.Key, this.FormatProvider );
					}
					else
					{
						return new decimal(0);
					}
				}
				catch 
				{
					string currentValue = ( CurrentValue != null ) ? CurrentValue.Key : string.Empty;
					string previousValue = ( PreviousValue != null ) ? PreviousValue.Key : string.Empty;
					string currentOperator = ( CurrentOperator != null ) ? CurrentOperator.Key : string.Empty;
					// A key that is not a decimal puts the engine into the error state, and 0 is
					// returned.
					FireCalculationFailEvent( SR.GetString( "LDR_UltraCalculator_Exception_UnableToConvertToDecimal" ),
						new string[] { currentValue, previousValue }, currentOperator );
						
					return new decimal(0);
				}
				
			}
		}

		#endregion // Public Properties

		#region Public Methods

		/// <summary>
		/// Clears the current number entry.
		/// </summary>
		public void ClearEntry()
		{
			if (HasCurrentValue == true)
			{
				// The key is cleared to "0" only when a number is on top. A lone operator is left
				// alone.
				CurrentValue.Key = "0";
			}

			this.dummySignValue = 1;
		}

		/// <summary>
		/// Backspaces through the current entry.
		/// </summary>
		public void BackSpace()
		{
			if (HasCurrentValue == true && CurrentValue.Key.Length > 0)
			{
				
				if (CurrentValue.Key.Length == 1)
				{
					CurrentValue.Key = "0";
				}
				else if (CurrentValue.Key[CurrentValue.Key.Length - 1] == '.')
				{
					// When the key ends with '.', two characters are removed, the point and the
					// digit before it. For example, "12." becomes "1".
					CurrentValue.Key = CurrentValue.Key.Substring(0,CurrentValue.Key.Length - 2);
				}
				else
				{
					CurrentValue.Key = CurrentValue.Key.Substring(0,CurrentValue.Key.Length - 1);
				
					// If only a lone sign is left, such as "-5" trimmed to "-", the entry resets
					// to "0" and the sign state resets to positive.
					if (CurrentValue.Key.Length == 1 && char.IsNumber(CurrentValue.Key, 0) == false)
					{
						CurrentValue.Key = "0";
						this.dummySignValue = 1;
						
					}
				}
			}
		}

		/// <summary>
		/// Clears the current calculation in the calculator.
		/// </summary>
		public void ClearAll()
		{
			// If the calculator errored out previously, then reset it.
			//
			this.errorHasOccured = false;

			ButtonArrayList.Clear();
			// Clears the repeat-'=' state, so '=' after C does nothing.
			ResetLastPendingOperators();
			this.dummySignValue = 1;
		}
		
		/// <summary>
		/// Adds the CurrentValue to the Memory value.
		/// </summary>
		public void MemoryAdd()
		{
			if ( false == this.HasCurrentValue )
				return;

			// Decimal is used only when both the entry and memory parse. An empty memory fails to
			// parse, so it takes the double path, where empty counts as 0.
			bool success = true;
			
			try
			{
				decimal.Parse( this.CurrentValue.Key, this.FormatProvider );
				decimal.Parse( this.MemoryValue.Key, this.FormatProvider );
			}
			catch 
			{
				success = false;
			}

			try
			{
				if ( success )
				{
					decimal tempValue = new decimal(0);
					if ( null != CurrentValue && CurrentValue.Key != "" )
					{
						tempValue = decimal.Parse( CurrentValue.Key, this.FormatProvider );
					}

					this.MemoryAdd( tempValue );
				}
				else
				{
					double tempValue = double.Parse( this.CurrentValue.Key, this.FormatProvider );
					double memoryValue = this.MemoryValue.Key == null || this.MemoryValue.Key.Length == 0 ? 0 
						: double.Parse( this.MemoryValue.Key, this.FormatProvider );

					memoryValue += tempValue;
					// A double sum is stored in invariant form.
					MemoryValue.Key = memoryValue.ToString( this.FormatProvider );
				}
			}
			catch 
			{
				string currentValue = ( CurrentValue != null ) ? CurrentValue.Key : string.Empty;
				string previousValue = ( PreviousValue != null ) ? PreviousValue.Key : string.Empty;
				string currentOperator = ( CurrentOperator != null ) ? CurrentOperator.Key : string.Empty;
				FireCalculationFailEvent( SR.GetString( "LDR_UltraCalculator_Exception_UnableToConvertToDecimal" ),
					new string[] { currentValue, previousValue }, currentOperator );
			}
		}

		/// <summary>
		/// Adds to the calculator's memory.
		/// </summary>
		/// <param name="number">Number that will be added to memory.</param>
		public void MemoryAdd( decimal number )
		{
			try
			{
				decimal memoryValue = new decimal(0);
				// Empty memory counts as 0.
				if ( this.MemoryValue.Key != "" )
				{
					memoryValue = decimal.Parse( MemoryValue.Key, this.FormatProvider );
				}

				memoryValue += number;
				this.MemoryValue.Key = memoryValue.ToString( this.FormatProvider );
			}
			catch 
			{
				string currentValue = ( CurrentValue != null ) ? CurrentValue.Key : string.Empty;
				string previousValue = ( PreviousValue != null ) ? PreviousValue.Key : string.Empty;
				string currentOperator = ( CurrentOperator != null ) ? CurrentOperator.Key : string.Empty;
				this.FireCalculationFailEvent( SR.GetString( "LDR_UltraCalculator_Exception_UnableToConvertToDecimal" ),
					new string[] { currentValue, previousValue }, currentOperator );
			}
		}

		/// <summary>
		/// Clears the value stored in the memory register
		/// </summary>
		public void MemoryClear()
		{
			// An empty key is what HasMemoryValue and HasLastPendingOperators treat as "no value".
			memoryValue.Key = "";
		}

		/// <summary>
		/// Gets or sets the value stored in Memory
		/// </summary>
		public CalculatorButton MemoryValue
		{
			get 
			{
				return this.memoryValue;
			}
			set 
			{
				this.memoryValue = value;
			}
		}

		/// <summary>
		/// Stores the current value.
		/// </summary>
		public void MemoryStore()
		{
			if (HasCurrentValue == true)
			{
				// The memory button gets a new Key, so it does not share the list's button.
				this.memoryValue.Key = (string)CurrentValue.Key.Clone();
			}
		}

		/// <summary>
		/// Stores a specificed value in memory.
		/// </summary>
		/// <param name="number">Number to store in memory.</param>
		public void MemoryStore(decimal number)
		{
			this.memoryValue.Key = number.ToString( this.FormatProvider );
		}

		/// <summary>
		/// Stores a specificed value in memory.
		/// </summary>
		/// <param name="stringValue">String value to store in memory.</param>
		public void MemoryStore(string stringValue)
		{
			this.memoryValue.Key = stringValue;
		}

		/// <summary>
		/// Recalls the stored value and places it in the current position.
		/// </summary>
		public void MemoryRecall()
		{
			if (HasCurrentValue == true)
			{
				CurrentValue.Key = (string)memoryValue.Key.Clone( );
			}
			else
			{
				// With no current number, the recalled value is pushed as a new entry.
				this.CurrentValue = new CalculatorButton( (string)memoryValue.Key.Clone( ), CalculatorButtonType.Numeric );
			}
		}

		/// <summary>
		/// Returns true if the engine has encountered an error since ClearAll.
		/// </summary>
		public bool HasErrorOccurred
		{
			get
			{
				return this.errorHasOccured;
			}
		}

		/// <summary>
		/// Returns true if there is a value in the Memory register.
		/// </summary>
		public bool HasMemoryValue
		{
			get 
			{
				return memoryValue.Key != string.Empty;
			}
		}

		/// <summary>
		/// Processes a calculator button and performs the corresponding calculations.
		/// </summary>
		public void PushButton(CalculatorButton calcButton)
		{
			OnBeforeButtonClickedEventArgs eventArgs;
			eventArgs = new OnBeforeButtonClickedEventArgs(calcButton);
			this.OnBeforeButtonClicked(this, eventArgs);
			if (eventArgs.Cancel)
				return;

			try
			{
				// Work on a copy so that later edits, such as turning an empty key into "0", never
				// change the caller's or the handler's button.
				CalculatorButton newButton = new CalculatorButton( eventArgs.Button.Key, eventArgs.Button.Type );

				// After a failure, only action buttons are processed. "C" clears the error through
				// ClearAll.
				if (this.errorHasOccured == true && newButton.Type != CalculatorButtonType.ActionButton)
				{
					// do nothing because there is an error condition until an action button is pressed.
					return;
				}

                switch (newButton.Type)
                {
                    case CalculatorButtonType.Numeric:
                        {
                            // After '=' or a memory key, the next digit starts a new entry instead
                            // of appending to the shown result.
                            if (ShouldClearExistingText)
                            {
                                ResetLastPendingOperators();
                                ButtonArrayList.Clear();
                            }
                            if (IsStringNumeric(newButton.Key) || newButton.Key == ".")
                            {
                                if (HasCurrentValue)
                                {
                                    if (CurrentValue.Key.Length > 1)
                                    {
                                        // A leading zero is dropped from a whole number. For
                                        // example, "05" becomes "5"; "0.5" is kept.
                                        if (CurrentValue.Key[0].ToString() == "0" && Microsoft.VisualBasic.Strings.InStr(CurrentValue.Key, ".", CompareMethod.Text) == 0)
                                        {
                                            CurrentValue.Key = CurrentValue.Key.Substring(1);
                                        }
                                    }

                                    if (newButton.Key == "." && CurrentValue.Key.IndexOf(".") > -1)
                                        return;

                                    if (newButton.Key == "0")
                                    {
                                        // A second leading zero is ignored while the entry is a
                                        // bare "0".
                                        if (CurrentValue.Key.IndexOf("0") == 0 && CurrentValue.Key.IndexOf(".") == -1 && CurrentValue.Key.IndexOf("0") > -1)
                                            return;
                                    }

                                    // Entries stop growing at 32 characters, which counts the sign
                                    // and the decimal point.
                                    if (IsCurrentValueAtMax)
                                    {
                                        Microsoft.VisualBasic.Interaction.Beep();
                                    }
                                    else
                                    {
                                        CurrentValue.Key += newButton.Key;
                                    }
                                }
                                else
                                {
                                    ButtonArrayList.Insert(0, newButton);
                                }
                            }
                            break;
                        }
                    case CalculatorButtonType.ActionButton:
                        {
                            PerformActionButton(newButton);
                            break;
                        }
                    case CalculatorButtonType.Operator:
                        {
                            dummySignValue = 1;

                            // Chained operators evaluate the pending pair first. For example, 2 +
                            // 3 * computes 5 and then queues *.
                            if (HasCurrentValue && ListHasOperator && HasPreviousValue)
                            {
                                // Perform the calculation with the additional operator
                                PerformPendingCalculations();
                            }
                            else if (ListHasOperator)
                            {
                                // An operator pressed right after another operator replaces it, so
                                // + then - leaves only -. The setter replaces the first Operator
                                // entry found.
                                CurrentOperator = newButton;
                                return;
                            }

                            // An operator is queued only on top of a number. Otherwise there would
                            // be nothing for it to act on.
                            if (HasCurrentValue)
                            {
                                // If there isnt an existing current value
                                // the operator has no use...bc its pending
                                // to be calculated. Hence, dont add it
                                ButtonArrayList.Insert(0, newButton);
                            }

                            ResetLastPendingOperators();

                            break;
                        }
                    case CalculatorButtonType.OperatorImmediateAction:
                        {
                            // Perform the immediate operator.
                            if (newButton != null)
                            {
                                if (newButton.Key == "")
                                {
                                    newButton.Key = "0";
                                }
                                PerformImmediateCalculation(newButton.Key);
                            }

                            ResetLastPendingOperators();
							
                            break;
                        }
                    case CalculatorButtonType.OperatorPerformImmediateThenPendingCalculations:
                        {
                            // Perform the immediate operator.
                            if (newButton != null)
                            {
                                if (newButton.Key == "")
								{
                                    newButton.Key = "0";
								}
                                PerformImmediateCalculation(newButton.Key);
                                if (ListHasOperator)
                                {
                                    // Runs the immediate operation on the current value first,
                                    // then folds in the pending expression.
                                    PerformPendingCalculations();
                                }
                            }

                            ResetLastPendingOperators();

                            break;
						}
                    case CalculatorButtonType.OperatorPerformPendingCalculations:
                        {
                            dummySignValue = 1;

                            // This is the equals button...and should peform pending calculations
                            if (ListHasOperator)
                            {

                                // Remember the last right operand and operator so that a later '='
                                // with no operator can repeat them. For example, 2 + 3 = gives 5,
                                // and another = gives 8.
                                if (HasCurrentValue && IsStringNumeric(CurrentValue.Key) && ListHasOperator)
                                {
                                    lastPendingValue = CurrentValue;
                                    lastUsedPendingCalculationOperator = CurrentOperator;
                                }
                                // Perform the calculation with the additional operator
                                PerformPendingCalculations();
                            }
                                // If a value followed by an = sign has been entered, perform the calculation
                            else if (HasLastPendingOperators)
                            {
                                // The operator is inserted first and the value second, so the list
                                // becomes [value, operator, result] and the earlier result is the
                                // left operand.
                                ButtonArrayList.Insert(0, lastUsedPendingCalculationOperator);
                                ButtonArrayList.Insert(0, lastPendingValue);
                                PerformPendingCalculations();
                            }

                            break;

                        }

                }

				// The completion event fires at most once per button, even when an immediate and a
				// pending calculation both ran.
				if ( calculationPerformed )
					OnAfterCalculationComplete( this, new EventArgs() );
				calculationPerformed = false;
			}		
			finally
			{
				// The original button is recorded even on an early return. ShouldClearExistingText
				// reads it on the next press.
				this.lastButtonPushed = calcButton;
			}
		}

		#endregion // Public Methods

		#region Protected Methods

		/// <summary>
		/// Determines if a string is numeric in nature.
		/// </summary>
		/// <param name="number"></param>
		/// <returns></returns>
		protected bool IsStringNumeric(string number)
		{
			// The check is per character, so "", "-", "." and "1-2" all pass. Callers must still
			// parse the string.
			int stringLength = number.Length;

			// '-' is allowed so that negative numbers can be calculated.
			//
			for (int counter=0;counter<stringLength;counter++) 
			{
				if (!char.IsNumber(number, counter) && number[counter] != '.' && number[counter] != '-')
				{
					return false;
				}
			}

			return true;
		}

		/// <summary>
		/// Formats a string that would typically be displayed to the user.
		/// </summary>
		/// <param name="displayText"></param>
		/// <returns></returns>
		protected virtual string FormatDisplayString(string displayText)
		{
			if (IsStringNumeric(displayText))
			{
				// The position of the invariant point, before the display symbol is substituted.
				int indexOfDecimal = displayText.IndexOf(".");
				// If its empty then add a zero and a decimal
				if (displayText == "")
				{
					displayText = "0" + this.DecimalSymbol;
				}
					// if its got no decimal add one
				else if (indexOfDecimal == -1)
				{
					displayText = displayText + this.DecimalSymbol;				
				}
				// if its starting with the decimal then add a leading zero
				else if (indexOfDecimal == 0)
				{
					displayText = displayText.Insert(0, "0");
				}

				// Replace the decimal point of the invariant num format with current decimal symbol.
				// 
				displayText = displayText.Replace( ".", this.DecimalSymbol );

				// put commas in between digits
				indexOfDecimal = displayText.IndexOf(this.DecimalSymbol);

				if ( this.GroupSize > 0 )
				{
					// Grouping happens only when the integer part is longer than one group. The
					// right side is GroupSize plus the length of the decimal symbol and fraction.
					// For "1234567.89" that is 10 > 3 + 3, so grouping runs.
					if ( this.DigitGrouping && displayText.Length > this.GroupSize + displayText.Length - indexOfDecimal )
					{
						// Separators are inserted from right to left, so the positions still to
						// the left stay valid. For "1234567.89", i starts at 10 - 3 - 3 = 4,
						// giving "1234,567.89", then i = 1 gives "1,234,567.89", then i = -2
						// stops.
						for (int i = displayText.Length - ( displayText.Length - indexOfDecimal ) - this.GroupSize; i > 0 ; i -= this.groupSize )
						{					
							displayText = displayText.Insert( i, this.GroupSymbol );
						}
					}

					// If grouping symbol is right placed after '-' or '+', then remove that grouping symbol.
					//
					if ( displayText.Length > 2 && ( displayText[0] == '+' || displayText[0] == '-' ) )
						if ( displayText[1].ToString( ) == this.GroupSymbol )
							displayText = displayText[0] + displayText.Substring( 2 );
				}

				// Prepend the negative sign when the sign of the current value has been toggled.
				string negSign;
				try
				{
					negSign = System.Globalization.NumberFormatInfo.CurrentInfo.NegativeSign;

					decimal parsedValue = decimal.Parse( this.CurrentValue.Key, this.FormatProvider );
					// A dummySignValue below 1 means +/- was toggled to negative. The sign is
					// added to both the display and the stored key only when the value is zero
					// and the display has none yet. The parse above skips this when the key is not
					// a plain number.
					if ( this.dummySignValue < 1 && parsedValue == 0 && Microsoft.VisualBasic.Strings.InStr( displayText, negSign, Microsoft.VisualBasic.CompareMethod.Text ) == 0 )
					{
						displayText = negSign + displayText;
						this.CurrentValue.Key = negSign + this.CurrentValue.Key;
					}
				}
				catch
				{
				}
			}

			return displayText;
		}

		#endregion // Protected Methods

		#region Internal Properties

		#region CurrentValue
		/// <summary>
		/// Returns and sets the current number entry.
		/// </summary>
		protected CalculatorButton CurrentValue
		{
			get
			{
				// With no number on top, a new temporary "0" button is returned. Setting its Key
				// does not change the list.
				if (HasCurrentValue)
					return (CalculatorButton)ButtonArrayList[0];
				else
					return new CalculatorButton("0", CalculatorButtonType.Numeric);
			}
			set
			{
				if (HasCurrentValue)
				{
					ButtonArrayList[0] = value;
				}
				else
				{
					ButtonArrayList.Insert(0,value);
				}
			}		
		}
		#endregion // CurrentValue

		#region CurrentOperator
		/// <summary>
		/// Returns and sets the current operator.
		/// </summary>
		protected CalculatorButton CurrentOperator
		{
			get
			{
				if (ListHasOperator)
					return (CalculatorButton)ButtonArrayList[1];
				else
					return null;
			}
			set
			{
				if (ListHasOperator)
				{
					for (int i = 0; i < ButtonArrayList.Count; i++)
					{
						if (((CalculatorButton)ButtonArrayList[i]).Type == CalculatorButtonType.Operator)
						{
							ButtonArrayList[i] = value;
							return;
						}
					}
				}
			}
		}
		#endregion // CurrentOperator
		
		#region PreviousValue

		/// <summary>
		/// Returns and sets the previous number entry.
		/// </summary>
		protected CalculatorButton PreviousValue
		{
			get
			{
				if (HasPreviousValue)
					return (CalculatorButton)ButtonArrayList[2];
				else
					return new CalculatorButton("0", CalculatorButtonType.Numeric);
			}
			set
			{
				if (HasCurrentValue)
				{
					ButtonArrayList[2] = value;
				}
				else
				{
					ButtonArrayList.Insert(2,value);
				}
			}
		}
		#endregion // PreviousValue

		#region HasCurrentValue
		/// <summary>
		/// Returns true if there is a value in the current register.
		/// </summary>
		protected bool HasCurrentValue
		{
			get
			{
				// Only index 0 counts. After an operator is pushed, there is no current value
				// until a digit arrives.
				if ( ButtonArrayList.Count > 0 && ( (CalculatorButton)ButtonArrayList[0] ).Type == CalculatorButtonType.Numeric )
					return true;
				else
					return false;
			}
		}
		#endregion // HasCurrentValue

		#region HasPreviousValue
		/// <summary>
		/// Returns true if there is a previous value in the array list.
		/// </summary>
		protected bool HasPreviousValue
		{
			get
			{
				// Counts numerics anywhere in the list. Two numerics mean a left operand is
				// waiting.
				int countOfNumbers = 0;
				for (int i = 0; i < ButtonArrayList.Count; i++)
				{
					if (((CalculatorButton)ButtonArrayList[i]).Type == CalculatorButtonType.Numeric)
					{
						countOfNumbers++;
						if (countOfNumbers == 2)
						{
							return true;
						}
					}
				}
				return false;
			}
		}
		#endregion // HasPreviousValue

		#region ListHasOperator
		/// <summary>
		/// Returns true if there is an operator in the array list or false otherwise.
		/// </summary>
		protected bool ListHasOperator
		{
			get
			{
				for (int counter = 0; counter < ButtonArrayList.Count; counter++)
				{
					if (((CalculatorButton)ButtonArrayList[counter]).Type == CalculatorButtonType.Operator)
					{
						return true;
					}
				}
				return false;
			}
		}
		#endregion // ListHasOperator

		#region ButtonArrayList
		/// <summary>
		/// ArrayList that stores the calculator button objects corresponding with the current
		/// calculation.
		/// </summary>
		protected ArrayList ButtonArrayList
		{
			get
			{
				if (buttonArrayList == null)
					buttonArrayList = new ArrayList(3);
				return buttonArrayList;
			}
		}
		#endregion // ButtonArrayList

		#region FireCalculationFailEvent

		protected void FireCalculationFailEvent( string errorMessage, string[] values, string operation )
		{
			this.errorHasOccured = true;

			OnDefaultCalculationFailEventArgs e = new OnDefaultCalculationFailEventArgs( errorMessage, values, operation );
			this.OnDefaultCalculationFail( this, e );

			// A cancelled failure leaves the engine usable. Otherwise the handler's message
			// becomes what DisplayString shows.
			if ( false == e.Cancel )
				this.errorText = e.ErrMsg;
			else
				this.errorHasOccured = false;
		}

		#endregion // FireCalculationFailEvent

		#endregion // Internal Properties

		#region Private Methods

		private void PerformActionButton( CalculatorButton button )
		{
			// The handler may rewrite the current value before the action runs.
			OnCalculateImmediateEventArgs e = new OnCalculateImmediateEventArgs( this.CurrentValue.Key, button.Key );
			this.OnBeforeActionButtonPressed( this, e );

			if ( false == e.Cancel )
			{
				// If there is an error then do not perform the MemoryAdd or MemoryStore.
				// This is consistent with the way standard windows calculator works.
				//
				if ( false == this.errorHasOccured )
				{
					// The handler's value is applied only when no error is pending, which matches
					// the memory rule above.
					this.CurrentValue.Key = e.CurrentValue;

					if ( button.Key == "M+" )
					{
						MemoryAdd();                
					}
					else if ( button.Key == "MS" )
					{
						MemoryStore();                
					}
				}

				if ( button.Key == "MR" )
				{
					MemoryRecall();        
				}
				else if ( button.Key == "MC" )
				{
					MemoryClear();                
				}
				else if ( button.Key == "Backspace" )
				{
					BackSpace();
				}
				else if ( button.Key == "C" )
				{
					ClearAll();                
				}
				else if ( button.Key == "CE" )
				{
					ClearEntry();                
				}

				OnAfterActionButtonPressed( this, new EventArgs() );
			}
			else
			{
                // Even when the action is cancelled, a changed value from the handler is still
                // applied and reported.
                if (null != this.CurrentValue && e.CurrentValue != this.CurrentValue.Key)
                {
                    this.CurrentValue.Key = e.CurrentValue;
                    OnAfterActionButtonPressed(this, new EventArgs());
                }
			}
		}

		private void PerformPendingCalculations()
		{
			// Check for the presence of an operator and a current value if only 1 each is in there, perform no calculations
			if (ListHasOperator && HasCurrentValue && HasPreviousValue)
			{
				// Use decimals if both values can be parsed as decimals, doubles otherwise.
				//
				bool useDecimals = true;

				// Can we parse both values as decimals?
				try 
				{
					decimal.Parse( this.CurrentValue.Key, this.FormatProvider );
					decimal.Parse( this.PreviousValue.Key, this.FormatProvider );
				}
				catch
				{
					useDecimals = false;
				}

				// Empty keys count as 0 before the handler sees them.
				if (PreviousValue.Key == "")
				{
					PreviousValue.Key = "0";
				}
				if (CurrentValue.Key == "")
				{
					CurrentValue.Key = "0";
				}

				OnCalculatePendingEventArgs beforeCalcEventArgs = new OnCalculatePendingEventArgs( CurrentValue.Key, PreviousValue.Key, CurrentOperator.Key );
				OnBeforeCalculatePending( this, beforeCalcEventArgs );

				if ( false == beforeCalcEventArgs.Cancel )
				{
					// if the strings are numeric then continue with the calculation.
					try
					{
						if ( IsStringNumeric(beforeCalcEventArgs.CurrentValue) && IsStringNumeric(beforeCalcEventArgs.PreviousValue))
						{
							try 
							{
								object currentNumberObject = null;
								object previousNumberObject = null;
								if ( useDecimals )
								{
									currentNumberObject = decimal.Parse( beforeCalcEventArgs.CurrentValue, this.FormatProvider );
									previousNumberObject = decimal.Parse( beforeCalcEventArgs.PreviousValue, this.FormatProvider );
								}
								else
								{
									currentNumberObject = double.Parse( beforeCalcEventArgs.CurrentValue, this.FormatProvider );
									previousNumberObject = double.Parse( beforeCalcEventArgs.PreviousValue, this.FormatProvider );
								}

								// Unknown operator keys leave the right operand as the result.
								switch (CurrentOperator.Key)
								{
									case "/":
									{
										if ( useDecimals )
										{
											// The list holds the newest entry at index 0, so the
											// previous value is the left operand. For example, 8 /
											// 2 is stored as [2, /, 8] and gives 8 / 2 = 4.
											currentNumberObject = (decimal)previousNumberObject / (decimal)currentNumberObject;
										}
										else
										{
											currentNumberObject = (double)previousNumberObject / (double)currentNumberObject;
										}
										break;
									}
									case "*":
									{
										if ( useDecimals )
											currentNumberObject = (decimal)previousNumberObject * (decimal)currentNumberObject;
										else
											currentNumberObject = (double)previousNumberObject * (double)currentNumberObject;
										break;
									}
									case "-":
									{
										if ( useDecimals )
											currentNumberObject = (decimal)previousNumberObject - (decimal)currentNumberObject;
										else
											currentNumberObject = (double)previousNumberObject - (double)currentNumberObject;
										break;
									}
									case "+":
									{
										if ( useDecimals )
											currentNumberObject = (decimal)previousNumberObject + (decimal)currentNumberObject;
										else
											currentNumberObject = (double)previousNumberObject + (double)currentNumberObject;
										break;
									}
									default:
										break;
								}

								// The whole pending expression collapses into a single numeric
								// result, which becomes the new current value.
								ButtonArrayList.Clear();
								CalculatorButton resultButton = new CalculatorButton( ((IFormattable)currentNumberObject).ToString( null, this.FormatProvider ), 
									CalculatorButtonType.Numeric );
							
								ButtonArrayList.Insert(0,resultButton);
								calculationPerformed = true;
								OnAfterCalculatePending( this, new EventArgs() );

							}
							// Cannot divide by zero!
							catch (System.Exception e) 
							{
								string currentValue = ( CurrentValue != null ) ? CurrentValue.Key : string.Empty;
								string previousValue = ( PreviousValue != null ) ? PreviousValue.Key : string.Empty;
								string currentOperator = ( CurrentOperator != null ) ? CurrentOperator.Key : string.Empty;
								FireCalculationFailEvent( e.Message, new string[] { currentValue, previousValue }, currentOperator );
							}
						}
					}
					catch
					{
						string currentValue = ( CurrentValue != null ) ? CurrentValue.Key : string.Empty;
						string previousValue = ( PreviousValue != null ) ? PreviousValue.Key : string.Empty;
						string currentOperator = ( CurrentOperator != null ) ? CurrentOperator.Key : string.Empty;
						FireCalculationFailEvent( SR.GetString( "LDR_UltraCalculator_Exception_UnableToConvertToDecimal" ),
							new string[] { currentValue, previousValue }, currentOperator );
					}
				}
				else if ( beforeCalcEventArgs.CurrentValue != CurrentValue.Key )
				{
					ButtonArrayList.Clear();
					CalculatorButton resultButton = new CalculatorButton( beforeCalcEventArgs.CurrentValue, CalculatorButtonType.Numeric );
					ButtonArrayList.Insert(0,resultButton);
					calculationPerformed = true;
					OnAfterCalculatePending( this, new EventArgs() );
				}
			}
		}

		private void ResetLastPendingOperators()
		{
			// The Key fields are cleared in place rather than replaced with new buttons.
			lastPendingValue.Key = "";
			lastUsedPendingCalculationOperator.Key = ""; 
		}

		private bool HasLastPendingOperators
		{
			get
			{
				if (lastPendingValue.Key != "" && lastUsedPendingCalculationOperator.Key != "")
					return true;
				else
					return false;
			}
		}

		private void PerformImmediateCalculation( string operation ) 
		{
			// Use decimals if the current value can be parsed as a decimal, doubles otherwise.
			//
			bool useDecimals = true;

			// Can we parse our values as decimals?
			try 
			{
				decimal.Parse( this.CurrentValue.Key, this.FormatProvider );
			}
			catch
			{
				useDecimals = false;
			}
			
			bool error = false;

			if (HasCurrentValue == true)
			{
				bool cancel = false;
				OnCalculateImmediateEventArgs beforeCalcEventArgs = new OnCalculateImmediateEventArgs( CurrentValue.Key, operation );
				OnBeforeCalculateImmediate( this, beforeCalcEventArgs );
				cancel = beforeCalcEventArgs.Cancel;
				if (cancel == false)
				{
					// Perform the calculation
					try 
					{
						if ( IsStringNumeric(beforeCalcEventArgs.CurrentValue) )
						{
							object currentValueObject = null;
							if ( useDecimals )
							{
								currentValueObject = decimal.Parse( beforeCalcEventArgs.CurrentValue, this.FormatProvider );
							}
							else
							{
								currentValueObject = double.Parse( beforeCalcEventArgs.CurrentValue, this.FormatProvider );
							}

							switch ( operation )
							{
								case "sqrt":
								{
									try 
									{  
										// The square root is always computed in double. Casting
										// the NaN from a negative input to decimal throws, which
										// raises the fail event. On the double path, NaN is stored
										// as is.
										double originalDoubleValue = double.Parse(beforeCalcEventArgs.CurrentValue, this.FormatProvider);
										double squareDouble = Math.Sqrt(originalDoubleValue);
										if ( useDecimals )
											currentValueObject = (decimal)squareDouble;
										else
											currentValueObject = squareDouble;
									}
									catch (System.Exception e) 
									{ 
										string currentValue  = ( CurrentValue != null ) ? CurrentValue.Key : string.Empty;
										string previousValue = ( PreviousValue != null ) ? PreviousValue.Key : string.Empty;
										string currentOp = ( CurrentOperator != null ) ? CurrentOperator.Key : string.Empty;
										FireCalculationFailEvent( e.Message, new string[] { currentValue, previousValue }, currentOp );
									}
									break;
								}
								case "%":
									if ( useDecimals )
										currentValueObject = (decimal)currentValueObject * (decimal)0.01;
									else
										currentValueObject = (double)currentValueObject * 0.01;
									break;
				
								case "1/x":
									// Perform the reciprocal
									try 
									{
										if ( useDecimals )
											currentValueObject = (decimal)1 / (decimal)currentValueObject;
										else
											currentValueObject = 1d / (double)currentValueObject;
		
									}
									catch
									{
										// The decimal reciprocal of zero throws, so the value is
										// recomputed as a double. For example, "0" gives Infinity.
										useDecimals = false;

										currentValueObject = double.Parse( beforeCalcEventArgs.CurrentValue, this.FormatProvider );
										currentValueObject = 1d / (double)currentValueObject;
									}
									break;
								case "+/-":
									// dummySignValue flips on every press, even for zero. Zero
									// itself is not negated; instead the error flag skips writing
									// a value.
									dummySignValue *= -1;

									// Don't flip the sign of zero.
									//
									bool dblZero = false;
									if ( useDecimals )
										dblZero = (decimal)currentValueObject == 0;
									else
										dblZero = (double)currentValueObject == 0;

									if ( dblZero )
										error = true;
									else if ( useDecimals )
										currentValueObject = (decimal)currentValueObject * new decimal(-1);
									else
										currentValueObject = (double)currentValueObject * -1.0d;

									break;
							}

							if ( !error )  
							{
								if ( useDecimals )
									CurrentValue.Key = ((decimal)currentValueObject).ToString( this.FormatProvider );
								else
									CurrentValue.Key = ((double)currentValueObject).ToString( this.FormatProvider );
							}
							else if( dummySignValue > 0 )
								CurrentValue.Key = CurrentValue.Key.Replace( "-", string.Empty );
 
							// This flag makes PushButton raise AfterCalculationComplete once for
							// the button. PushButton then clears the flag.
							calculationPerformed = true;
							OnAfterCalculateImmediate(this, new EventArgs());
						}
					}
					catch (System.Exception e ) 
					{ 
						string currentValue = ( CurrentValue != null ) ? CurrentValue.Key : string.Empty;
						string previousValue = ( PreviousValue != null ) ? PreviousValue.Key : string.Empty;
						string currentOp = ( CurrentOperator != null ) ? CurrentOperator.Key : string.Empty;
						FireCalculationFailEvent( e.Message, new string[] { currentValue, previousValue }, currentOp );												
					}
				}
				else if ( beforeCalcEventArgs.CurrentValue != CurrentValue.Key )
				{
					// A cancelling handler may still replace the current value. Only a changed
					// value counts as a calculation.
					this.CurrentValue.Key = beforeCalcEventArgs.CurrentValue;

					calculationPerformed = true;
					OnAfterCalculateImmediate(this, new EventArgs());
				}
			}
		}

		#endregion // Private Methods

		#region Events

		#region Event Handlers

		#region BeforeCalculatePending

		/// <summary>
		/// Occurs before a pending calculation is performed.
		/// </summary>
		protected virtual void OnBeforeCalculatePending (object sender, OnCalculatePendingEventArgs e) 
		{
			if (BeforeCalculatePending != null) 
			{
				BeforeCalculatePending(this, e);
			}
		}

		#endregion // BeforeCalculatePending

		#region AfterCalculatePending
		
		/// <summary>
		/// Occurs after a pending calculation has been performed.
		/// </summary>
		protected virtual void OnAfterCalculatePending( object sender, EventArgs e) 
		{
			if (AfterCalculatePending != null) 
			{
				AfterCalculatePending(sender, e);
			}
		}

		#endregion // AfterCalculatePending

		#region BeforeCalculateImmediate

		/// <summary>
		/// Occurs before an immediate calculation has been performed.
		/// </summary>
		protected virtual void OnBeforeCalculateImmediate (object sender, OnCalculateImmediateEventArgs e) 
		{
			if (BeforeCalculateImmediate != null) 
			{
				BeforeCalculateImmediate(this, e);
			}
		}

		#endregion // BeforeCalculateImmediate

		#region AfterCalculateImmediate

		/// <summary>
		/// Occurs after an immediate calculation has been performed.
		/// </summary>
		protected virtual void OnAfterCalculateImmediate( object sender, EventArgs e) 
		{
			if (AfterCalculateImmediate != null) 
			{
				AfterCalculateImmediate(sender, e);
			}
		}

		#endregion // AfterCalculateImmediate

		#region AfterCalculationComplete

		/// <summary>
		/// Occurs after a calculation does work on the current values of the calculator.
		/// </summary>
		protected virtual void OnAfterCalculationComplete( object sender, EventArgs e) 
		{
			if (AfterCalculationComplete != null) 
			{
				AfterCalculationComplete(sender, e);
			}
		}

		#endregion // AfterCalculationComplete

		#region BeforeButtonClicked

		/// <summary>
		/// Occurs before any action is taken in the PushButton method
		/// </summary>
		protected virtual void OnBeforeButtonClicked( object sender, OnBeforeButtonClickedEventArgs e) 
		{
			if (BeforeButtonClicked != null) 
			{
				BeforeButtonClicked(sender, e);
			}
		}

		#endregion // BeforeButtonClicked

		#region BeforeActionButtonPressed

		/// <summary>
		/// Occurs before action button executes.
		/// </summary>
		protected virtual void OnBeforeActionButtonPressed(object sender, OnCalculateImmediateEventArgs e) 
		{
			if (BeforeActionButtonPressed != null) 
			{
				BeforeActionButtonPressed(sender, e);
			}
		}

		#endregion // BeforeActionButtonPressed
		
		#region AfterActionButtonPressed

		/// <summary>
		/// Occurs after action button has executed.
		/// </summary>
		protected virtual void OnAfterActionButtonPressed( object sender, EventArgs e ) 
		{
			if (AfterActionButtonPressed != null) 
			{
				AfterActionButtonPressed(sender, e);
			}
		}

		#endregion // AfterActionButtonPressed

		#region DefaultCalculationFail
		/// <summary>
		/// Occurs after the default calculation algorithm fails.
		/// </summary>
		protected virtual void OnDefaultCalculationFail( object sender, OnDefaultCalculationFailEventArgs e )
		{
			if (DefaultCalculationFail != null) 
			{
				DefaultCalculationFail(sender, e);
			}
		}
		#endregion // DefaultCalculationFail
		#endregion // Event Handlers

		#region Events Declarations

		/// <summary>
		/// Occurs before any action is taken in the PushButton method.
		/// </summary>
		public event BeforeButtonClickedEventHandler BeforeButtonClicked;

		/// <summary>
		/// Occurs after a calculation does work on the current values of the calculator.
		/// </summary>
		public event System.EventHandler AfterCalculationComplete;

		/// <summary>
		/// Occurs before a pending calculation is performed.
		/// </summary>
		public event BeforeCalculatePendingEventHandler BeforeCalculatePending;
        
		/// <summary>
		/// Occurs after a pending calculation has been performed.
		/// </summary>
		public event System.EventHandler AfterCalculatePending;
        
		/// <summary>
		/// Occurs before an immediate calculation has been performed.
		/// </summary>
		public event BeforeCalculateImmediateEventHandler BeforeCalculateImmediate;

		/// <summary>
		/// Occurs after an immediate calculation has been performed.
		/// </summary>
		public event System.EventHandler AfterCalculateImmediate;

		/// <summary>
		/// Occurs after the default calculation algorithm fails.
		/// </summary>
		public event BeforeDefaultCalculationFailEventHandler DefaultCalculationFail;

		/// <summary>
		/// Occurs before action button executes.
		/// </summary>
		public event BeforeCalculateImmediateEventHandler BeforeActionButtonPressed;

		/// <summary>
		/// Occurs after action button has executed.
		/// </summary>
		public event System.EventHandler AfterActionButtonPressed;

		#region EventSerialization
		#region ShouldSerializeAutoDetectDecimalSymbol
		// ShouldSerialize method for the <see cref="AutoDetectDecimalSymbol"/>
		public bool ShouldSerializeAutoDetectDecimalSymbol()
		{
			return this.autoDetectDecimalSymbol != true;
		}
		#endregion  // ShouldSerializeAutoDetectDecimalSymbol

		#region ShouldSerializeAutoDetectGroupSymbol
		// ShouldSerialize method for the <see cref="AutoDetectGroupSymbol"/>
		public bool ShouldSerializeAutoDetectGroupSymbol()
		{
			return this.autoDetectGroupSymbol != true;
		}
		#endregion  // ShouldSerializeAutoDetectGroupSymbol

		#region ShouldSerializeDigitGrouping
		// ShouldSerialize method for the <see cref="DigitGrouping"/>
		public bool ShouldSerializeDigitGrouping()
		{
			return this.digitGrouping != true;
		}
		#endregion  // ShouldSerializeDigitGrouping

		#region ShouldSerializeGroupSize
		// ShouldSerialize method for the <see cref="GroupSize"/>
		public bool ShouldSerializeGroupSize()
		{
			return this.groupSize != 3;
		}
		#endregion  // ShouldSerializeGroupSize

		#region ShouldSerializeDecimalSymbol
		// ShouldSerialize method for the <see cref="DecimalSymbol"/>
		public bool ShouldSerializeDecimalSymbol()
		{
			if (!this.autoDetectDecimalSymbol)
			{
				NumberFormatInfo formatInfo = CultureInfo.CurrentCulture.GetFormat(typeof(NumberFormatInfo)) as NumberFormatInfo;
				return formatInfo != null && this.decimalSymbol != formatInfo.NumberDecimalSeparator;
			}

			return false;
		}
		#endregion  // ShouldSerializeDecimalSymbol

		#region ShouldSerializeGroupSymbol
		// ShouldSerialize method for the <see cref="GroupSymbol"/>
		public bool ShouldSerializeGroupSymbol()
		{
			if (!this.autoDetectGroupSymbol)
			{
				NumberFormatInfo formatInfo = CultureInfo.CurrentCulture.GetFormat(typeof(NumberFormatInfo)) as NumberFormatInfo;
				return formatInfo != null && this.groupSymbol != formatInfo.NumberGroupSeparator;
			}

			return false;
		}
		#endregion  // ShouldSerializeGroupSymbol
		#endregion // EventSerialization
		#region ResetEvent
		#region ResetDigitGrouping
		/// <summary>
		/// Returns the property to its initial value. Initial value is:  true
		/// </summary>
		public void ResetDigitGrouping() { this.digitGrouping = true;}
		#endregion //ResetDigitGrouping

		#region ResetAutoDetectDecimalSymbol
		/// <summary>
		/// Returns the property to its initial value. Initial value is:  true
		/// </summary>
		public void ResetAutoDetectDecimalSymbol() { this.autoDetectDecimalSymbol = true;}
		#endregion //ResetAutoDetectDecimalSymbol

		#region ResetAutoDetectGroupSymbol
		/// <summary>
		/// Returns the property to its initial value. Initial value is:  true
		/// </summary>
		public void ResetAutoDetectGroupSymbol() { this.autoDetectGroupSymbol = true;}
		#endregion //ResetAutoDetectGroupSymbol

		#region ResetGroupSize
		/// <summary>
		/// Returns the property to its initial value. Initial value is:  3
		/// </summary>
		public void ResetGroupSize() { this.groupSize = 3;}
		#endregion //ResetGroupSize

		#region ResetDecimalSymbol
		/// <summary>
		/// Resets the decimal symbol to the current culture's decimal separator, or "." if none is available.
		/// </summary>
		public void ResetDecimalSymbol() { NumberFormatInfo formatInfo = CultureInfo.CurrentCulture.GetFormat(typeof(NumberFormatInfo)) as NumberFormatInfo; 
		// Resets to the culture's number decimal separator, falling back to ".".
		this.decimalSymbol = formatInfo != null ? formatInfo.NumberDecimalSeparator : "." ;}
		#endregion //ResetDecimalSymbol

		#region ResetGroupSymbol
		/// <summary>
		/// Resets the group symbol to the current culture's group separator, or "." if none is available.
		/// </summary>
		public void ResetGroupSymbol() { NumberFormatInfo formatInfo = CultureInfo.CurrentCulture.GetFormat(typeof(NumberFormatInfo)) as NumberFormatInfo; 
		// Resets to the culture's number group separator, falling back to ".".
		this.groupSymbol = formatInfo != null ? formatInfo.NumberGroupSeparator : "."; }
		#endregion //ResetGroupSymbol
		#endregion // ResetEven

		#endregion // Events Declarations
		#endregion // Events

		#region Other

		#region IsCurrentValueAtMax()

		internal bool IsCurrentValueAtMax
		{
			get
			{
				if (CurrentValue.Key.Length >= 32)
					return true;

				return false;
			}
		}

		#endregion // IsCurrentValueAtMax()

		#region ShouldClearExistingText
		internal bool ShouldClearExistingText
		{
			get 
			{
				if (lastButtonPushed == null)
					return false;

				// Keys after which the shown value is a finished result. The next digit replaces
				// it.
				switch (lastButtonPushed.Key)
				{
					case "=":
					case "MS" :
					case "MC" :
					case "MR" :
					case "M+" :
						return true;
				}

				return false;
			}
		}
		#endregion // ShouldClearExistingText


		#region FormatProvider
		/// <summary>
		/// Keys always use '.' as the decimal point. FormatDisplayString swaps in DecimalSymbol
		/// only for display.
		/// </summary>
		internal IFormatProvider FormatProvider
		{
			get
			{
				// Values are always parsed and formatted with the invariant culture.
				return System.Globalization.CultureInfo.InvariantCulture;
			}
		}
		#endregion // FormatProvider

		#endregion // Other
	}
}
