using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;

namespace Dorvodor.Registration.API
{
	public class CodeEntryHelper
	{
		private readonly int[] sectionLengths;
		private List<string> codeSectionList;

		public CodeEntryHelper(int[] sectionLengths)
		{
			this.sectionLengths = sectionLengths;
			codeSectionList = new List<string>(sectionLengths.Length);

			// initialize the list
			for (int i = 0; i < sectionLengths.Count(); ++i)
			{
				codeSectionList.Add(string.Empty);
			}
		}

		public static bool IsValidChar(char character, bool allowDashes)
		{
		    if (allowDashes && character == '-')
		    {
		        return true;
		    }
			return (char.IsLetterOrDigit(character) &&
									character != '0' &&
									character != '1' &&
			        char.ToUpper(character, CultureInfo.InvariantCulture) != 'I' &&
			        char.ToUpper(character, CultureInfo.InvariantCulture) != 'O');
		}

		public static bool AreAllCharactersValid(string code, bool allowDashes)
		{
			if (string.IsNullOrEmpty(code))
			{
				return true;
			}

		    return code.All(c => IsValidChar(c, allowDashes));
		}

		public void Clear()
		{
			// clear out each section
			for (int i = 0; i < codeSectionList.Count(); ++i)
			{
				codeSectionList[i] = string.Empty;
			}
		}

		/// <summary>
		/// Returns 3 item array of each of the 3 code sections
		/// </summary>
		public string[] CodeSectionArray
		{
			get
			{
				string[] codeSections = new string[3];
				codeSectionList.CopyTo(codeSections);
				return codeSections;
			}
		}

		/// <summary>
		/// Returns the code as a string
		/// </summary>
		/// <returns></returns>
		public string GetCode()
		{
			string code = string.Empty;
			for (int i = 0; i < codeSectionList.Count(); ++i)
			{
				// concatenate each of the strings
				code += codeSectionList[i];
			}

			return code;
		}

		public void SetCode(List<string> codeSectionList)
		{
			this.codeSectionList = codeSectionList;
		}

		public int GetSectionLength(int sectionIndex)
		{
			return sectionLengths[sectionIndex];
		}

		/// <summary>
		/// Sets the code contents.
		/// </summary>
		/// <param name="section">The code section.</param>
		/// <param name="code">The code.</param>
		/// <returns>True if the setting went okay, false if not.</returns>
		public bool SetCode(int section, string code)
		{
			if (code.Length == sectionLengths[section])
			{
				codeSectionList[section] = code;
				return true;
			}

			return false;
		}

		/// <summary>
		/// Sets the whole code.
		/// </summary>
		/// <param name="code">The code.</param>
		public void SetCode(string code)
		{
			// clear out the old code
			Clear();
			if (!string.IsNullOrEmpty(code))
			{
				int codeIndex = 0;
				int curLength = 0;
				for (int i = 0; i < codeSectionList.Count(); i++)
				{
					if (code.Length <= curLength)
					{
						break;
					}

					curLength += sectionLengths[i];
					int length = Math.Min((code.Length - codeIndex), sectionLengths[i]);
					codeSectionList[i] = code.Substring(codeIndex, length);

					codeIndex += sectionLengths[i];
				}
			}
		}

		/// <summary>
		/// Gets the current editing position.
		/// </summary>
		public void GetCurrentEditingPosition(out int currentSectionIndex, out int currentSectionCursorPos)
		{
			currentSectionIndex = 0;
			currentSectionCursorPos = 0;
			for (int i = 0; i < codeSectionList.Count(); ++i)
			{
				if (string.IsNullOrEmpty(codeSectionList[i]))
				{
					break;
				}

				currentSectionIndex = i;
				currentSectionCursorPos = codeSectionList[i].Count();
			}
		}

		/// <summary>
		/// Formats the code text box.
		/// </summary>
		/// <param name="sectionText">Text in the code box.</param>
		/// <param name="sectionIndex">Index of the section going into the function and coming out.</param>
		/// <param name="selectionStart">Selection start pos going into the function and coming out.</param>
		/// <param name="isBackSpace">if set to <c>true</c> [is back space].</param>
		public void FormatCodeText(string sectionText, ref int sectionIndex, ref int selectionStart, bool isBackSpace)
		{
			sectionText = sectionText.ToUpper(CultureInfo.InvariantCulture);

			if (isBackSpace)
			{
				if ((selectionStart == 0) && (sectionIndex > 0) && (codeSectionList[sectionIndex] == sectionText))
				{
					// backspacing to a previous text box
					sectionIndex--;
					int tmpLen = codeSectionList[sectionIndex].Length;
					if (tmpLen == sectionLengths[sectionIndex])
					{
						tmpLen--;
					}
					
					codeSectionList[sectionIndex] = codeSectionList[sectionIndex].Substring(0, tmpLen);
					selectionStart = codeSectionList[sectionIndex].Length;
				}
				else
				{
					// set the code text
					codeSectionList[sectionIndex] = sectionText;
				}

				return;
			}

			// if we haven't filled out the section length, nothing more to do
			if (sectionText.Length < sectionLengths[sectionIndex])
			{
				// set the code text
				codeSectionList[sectionIndex] = sectionText;
				return;
			}

			// In case too many characters were typed to a text box so that the length is longer than expected,
			// truncate the text box's code text to the specified length.
			codeSectionList[sectionIndex] = sectionText.Substring(0, sectionLengths[sectionIndex]);

			// if we are in the middle boxes and we typed a character at the end of a box, increment to next textbox
			if (sectionIndex < sectionLengths.Count() - 1 && selectionStart > sectionLengths[sectionIndex] - 1)
			{
				sectionIndex++;
				selectionStart = 0;
			}
		}

		/// <summary>
		/// Returns true if the code has been entered completely.
		/// </summary>
		/// <returns></returns>
		public bool IsCodeComplete()
		{
			for (int i = 0; i < codeSectionList.Count(); ++i)
			{
				if (GetStringLength(codeSectionList[i]) != sectionLengths[i])
				{
					return false;
				}

				if (!AreAllCharactersValid(codeSectionList[i], false))
				{
					return false;
				}
			}

			return true;
		}

		private int GetStringLength(string text)
		{
			if (string.IsNullOrEmpty(text))
			{
				return 0;
			}

			return text.Length;
		}
	}
}
