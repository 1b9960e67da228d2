/*
 * Expands keyword tokens in a label string. Each token is a tag start, a keyword, an optional
 * format after the format separator, and a tag end. ReplaceKeywords scans the unchanged input for
 * tokens and looks each trimmed keyword up in ChartCore.Environment. It writes RENDER_KEYWORD and
 * RENDER_FORMAT there before formatting, then substitutes the formatted value into a separate
 * result string. If no token is replaced, the input is returned as given.
 */
using System;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Data;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Core.Layout;
using System.Globalization;

namespace Infragistics.UltraChart.Core.Util
{
	/// <summary>
	/// Format strings in the format of UC4.x ConvertLabelString.
	/// </summary>
	public class LabelFormatter
	{
		/// <summary>
		/// Replace any label keywords in the passed in input string.
		/// </summary>
		public static String ReplaceKeywords(String str)
		{
			// Scan cursor into str. It becomes -1 once no further tag start or tag end is found,
			// which ends the loop.
			int curPos = 0;
			int replCount = 0;
			String keyword, curFormat;
			String replString = "";
			bool foundReplString = false;

			// Replacements go into finString while str is left untouched, so every index found by
			// the scan stays valid.
			String finString = str;
			int keywordEndIndex = 0;
			int endIndex = 0;
			while (curPos < str.Length-1 && curPos > -1)
			{
				keyword = "";
				curFormat = "";
				foundReplString = false;
				replString = "";

                curPos = str.IndexOf(DefaultConstants.TagStart, curPos);
				
				if (curPos > -1)
				{
					// Check for embedded keywords
                    keywordEndIndex = str.IndexOf(DefaultConstants.TagEnd, curPos + 1);
                    // If another tag start appears before the tag end, scanning moves to it. The
                    // token used is then the one opened by the last start before the end.
                    int newPos = str.IndexOf(DefaultConstants.TagStart, curPos + 1);
					while (newPos > -1 && newPos < keywordEndIndex)
					{
						curPos = newPos;
                        newPos = str.IndexOf(DefaultConstants.TagStart, curPos + 1);
                        keywordEndIndex = str.IndexOf(DefaultConstants.TagEnd, curPos + 1);
					}
					
					// Find end of keyword or format specifier.
                    endIndex = str.IndexOf(DefaultConstants.FormatSeperater, curPos + 1);

					// End format is before the keyword end > bad.
					if (keywordEndIndex < endIndex)
						endIndex = -1;
					// A separator found after the tag end, or with no tag end at all, was reset to
					// -1 above, so the token is read as a plain keyword.
					if (endIndex > -1)
					{
						// Keyword w/ format.
						keyword = str.Substring(curPos+1, endIndex-curPos-1);
						// The format is the text between the separator and the next tag end.
						curPos = endIndex;
						replString += DefaultConstants.TagStart + keyword;
                        endIndex = str.IndexOf(DefaultConstants.TagEnd, curPos + 1);
						if (endIndex > -1)
						{
							curFormat = str.Substring(curPos+1,endIndex-curPos-1);
							replString += DefaultConstants.FormatSeperater + curFormat + DefaultConstants.TagEnd;
							foundReplString = true;
						}
						else
						{
							// With no closing tag, foundReplString stays false and nothing is
							// replaced.
							curFormat = "";
						}
					}
					else
					{
						// Just a keyword.
                        endIndex = str.IndexOf(DefaultConstants.TagEnd, curPos + 1);
						if (endIndex > -1)
						{
                            keyword = str.Substring(curPos + 1, endIndex - curPos - 1);
							replString += DefaultConstants.TagStart + keyword + DefaultConstants.TagEnd;
							foundReplString = true;
						}
						else
						{
							keyword = "";
						}
					}
					// Resumes the next search after the tag end, or ends the loop at -1.
					curPos = endIndex;
				}
				if (foundReplString)
				{
					if (keyword.Length > 0)
					{
						// Only the lookup values are trimmed. replString keeps the exact raw text
						// so that Replace can match it.
						keyword = keyword.Trim();
						curFormat = curFormat.Trim();
						object envValue = ChartCore.Environment[keyword];
						// Set before formatting, so an IRenderLabel can read the current keyword
						// and format from the environment.
						ChartCore.Environment["RENDER_KEYWORD"] = keyword;
						ChartCore.Environment["RENDER_FORMAT"] = curFormat;

						// If format is int format, convert to int w/o decimals.
						if (curFormat.ToLower(CultureInfo.CurrentCulture).IndexOf('d') > -1
							|| curFormat.ToLower(CultureInfo.CurrentCulture).IndexOf('x') > -1)
						{
							if (envValue is float ||
								envValue is double)
							{
								// Drops the fraction of float and double values under integer or
								// hex formats, so 12.7 becomes 12.
								double truncated = Math.Truncate(Convert.ToDouble(envValue, CultureInfo.InvariantCulture));
								// Values that do not fit an int become long, for example 3e10
								// becomes 30000000000. Anything beyond long becomes a digit
								// string, which the String branch later inserts without applying
								// the format.
								if (truncated >= Int32.MinValue && truncated <= Int32.MaxValue)
									envValue = (int)truncated;
								else if (truncated >= Int64.MinValue && truncated < Int64.MaxValue)
									envValue = (long)truncated;
								else
									envValue = truncated.ToString("F0", CultureInfo.CurrentCulture);
							}
						}

						// If an environment value is found, process formatting
						if (envValue != null)
						{
							// Types other than these are left unreplaced when a format is
							// given.
							if (curFormat.Length > 0)
							{
								if (envValue is IRenderLabel)
								{
									// Replace swaps every occurrence of the token. A repeated
									// token is therefore fully handled on its first match.
									finString = finString.Replace(replString, ((IRenderLabel)envValue).ToString(ChartCore.Environment));
									replCount++;
								}
								else if (envValue is String)
								{
									finString = finString.Replace(replString, ((String)envValue).ToString());
									replCount++;
								}
								else if (envValue is int)
								{
									// Standard .NET formatting applies, for example format "D4"
									// turns 7 into "0007".
									finString = finString.Replace(replString, ((int)envValue).ToString(curFormat));
									replCount++;
								}
								else if (envValue is long)
								{
									finString = finString.Replace(replString, ((long)envValue).ToString(curFormat));
									replCount++;
								}
								else if (envValue is float)
								{
									finString = finString.Replace(replString, ((float)envValue).ToString(curFormat));
									replCount++;
								}
								else if (envValue is double)
								{
									finString = finString.Replace(replString, ((double)envValue).ToString(curFormat));
									replCount++;
								}
								else if (envValue is DateTime)
								{
									finString = finString.Replace(replString, ((DateTime)envValue).ToString(curFormat));
									replCount++;
								}
							}
							else
							{
								if (envValue is IRenderLabel)
								{
									finString = finString.Replace(replString, ((IRenderLabel)envValue).ToString(ChartCore.Environment));
								}
								// Once the IRenderLabel text is in place, this second Replace no
								// longer finds the token.
								finString = finString.Replace(replString, envValue.ToString());
								replCount++;
							}
						}
					}
				}
			}			

			// A missing keyword or an unhandled value type leaves its token in the text as
			// written.
			if (replCount < 1)
				return str;
			else
				return finString;
		}
	}
}
