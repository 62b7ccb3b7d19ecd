/*
 * Converts typed distances to inches and back. ParseDist takes one distance off the front of a
 * command string: either the part before a comma, or a value with an r/l/u/d letter that also sets
 * the sign. ToDist reads a plain number as feet and passes text with a foot or inch mark to
 * ConvertFootInchStringToInch. DistToString formats inches as feet and inches with two decimals.
 */
using System;
using System.Windows.Forms;



namespace lorrira
{
	public class Parser
	{
		public Parser()
		{
		}

		public static bool ParseDist(ref string cmdStr, ref double d, ref char ch)
		{
			if(cmdStr == string.Empty)
			{
				return false;
			}

			string s = cmdStr;
			s = s.Trim();
			if(s == string.Empty)
			{
				return false;
			}

			// With a comma after at least one character, the part before the comma is parsed, and
			// cmdStr keeps the rest starting with the comma itself.
			int pos = s.IndexOf(',');

			if(pos > 0)
			{
				ToDist(s.Substring(0, pos), ref d);

				cmdStr = s.Remove(0, pos);
			}
			else
			{
				s = s.ToLower();
				pos = s.IndexOfAny(new char[]{'r', 'l', 'u', 'd'});
				// A letter found only at the end is moved to the front, so "5r" reads as "r5".
				if(pos == s.Length - 1)
				{
					char lastChar = s[s.Length - 1];
					s = lastChar.ToString() + s.Substring(0, s.Length - 1);
					pos = 0;
				}

				if(pos == 0)
				{
					// The letter must match the axis held in ch: 'r' accepts r or l, and 'u'
					// accepts u or d. Otherwise nothing is consumed, d is unchanged and true is
					// still returned. Example: ch 'r' with "l3u2" sets ch to 'l', parses "3" as
					// 36, leaves "u2" in cmdStr and negates d to -36.
					if((ch == 'r' && (s[0] == 'r' || s[0] == 'l')) || (ch == 'u' && (s[0] == 'u' || s[0] == 'd')))
					{
						ch = s[0];
						s = s.Remove(0, 1);

						int iRemoveLen = s.IndexOfAny(new char[]{'r', 'l', 'u', 'd'}, 1);
						ToDist(iRemoveLen > 0 ? s.Substring(0, iRemoveLen) : s, ref d);

						if(iRemoveLen > 0)
						{	
							cmdStr = s.Remove(0, iRemoveLen);
						}
						else
						{
							cmdStr = string.Empty;
						}

						switch(ch)
						{
							case 'l' :
								d = -d;
								break;

							case 'd' :
								d = -d;
								break;
						}
					}
				}
				else
				{
					ToDist(s, ref d);

					cmdStr = string.Empty;
				}
			}
			
			return true;
		}


		public static bool ToDist(string str, ref double dist)
		{		
			if(str.IndexOfAny(new char[]{'\'', '"'}) == -1)
			{
				dist = Convert.ToDouble(str) * 12;
			}
			else
			{
				ConvertFootInchStringToInch(str, ref dist);
			}

			return true;
		}

		public static void ConvertFootInchStringToInch(string Input, ref double d)
		{
			d = 0;

			char crTest;
			bool done = false;
			bool bDecimal = false;
			bool bFeet = false, bInch = false, bFractionalFeet = false;
			bool bFractionalPart = false;
			int i = 0, iSign = 1, iWholePart = 0;
			double dFeet = 0, dInch = 0, dWholeNumber = 0, dNumerator = 0;
			double dFractionalPart = 0;
			double dDenominator = 0, dDigit = 0;

			// Reads the characters once, tracking state in flags. Example: for 5'-6 1/2", the foot
			// mark sets feet to 5, the space sets inches to 6 and the slash sets the numerator to
			// 1. The inch mark ends the loop with 2 left as denominator, giving 5*12 + 6 + 0.5 =
			// 66.5. Input must be non-empty, because the first character is read before any length
			// check.
			while( ( done == false) && ( ( crTest = Input[i++]) != 0 ) )
			{
				if( char.IsDigit( crTest ) )
				{
					if( bFractionalPart )
					{
						dFractionalPart = ( dFractionalPart * 10 )+( crTest - '0' );
						dDigit = dFractionalPart;
						if( dDigit >= 1)
						{			
							while( dDigit >= 1)
								dDigit /= 10;
							// A zero straight after the point sets bDecimal, which adds one more
							// division by 10: in 2.05 the 5 becomes 0.05.
							if( bDecimal )
								dDigit /= 10;
						}
						else
							bDecimal = true;
					}
					else
						iWholePart = ( iWholePart * 10 ) + ( crTest - '0' );
				}
				else if( crTest == '\'' )
				{
					if( dWholeNumber > 0 )
					{
						dFeet = dWholeNumber;
						done = true;
					}
					if( dNumerator > 0 )
						bFractionalFeet = true;
					else
					{
						dFeet = iWholePart + dDigit;
						iWholePart = 0;
						bFeet = true;
						bFractionalPart = false;
						bDecimal = false;
						dFractionalPart = 0;
						dDigit = 0;
					}
				}
				else if( crTest == '\"' )
				{
					if( dWholeNumber > 0 )
					{
						dInch = dWholeNumber;
						done = true;
					}
					else if( bInch )
						done = true;
					else if( dNumerator > 0 )
						done = true;
					else 
					{
						dInch = iWholePart + dDigit;
						iWholePart = 0;
						bInch = true;
					}
				}
				else if( crTest == ' ' || ( ( bFeet) && crTest == '-' ) )
				{
					if( bFeet )
						dInch = iWholePart + dDigit;

					if( dInch > 0)
					{
						dInch = iWholePart + dDigit;
						bInch = true;
						iWholePart = 0;
					}
					if( ( bFeet == false)&&( bInch == false)&&( dNumerator == 0) )
					{
						dWholeNumber = iWholePart + dDigit;
						iWholePart = 0;
					}
				}
				else if( crTest == '/' )
				{
					dNumerator = iWholePart + dDigit;
					iWholePart = 0;
				}
				else if( crTest == '.' )
				{
					bFractionalPart = true;
				}
				else if( crTest == '-')
				{
					iSign = -1;
				}
				
				if( i == Input.Length )
					done = true;
			}

			dDigit = 0;
			// A leftover numerator and whole part form the fraction, so 5 1/2" gives 5 + 0.5. The
			// fraction counts as feet when a foot mark followed the slash, so 1/2' adds 6 inches.
			if( dNumerator > 0 && iWholePart > 0 )
			{
				dDenominator = iWholePart;
				dDigit = dNumerator / dDenominator;
				if( bFractionalFeet )
					dDigit *= 12;
			}

			// The sign applies to the whole distance.
			d = iSign * ( dFeet * 12 + dInch + dDigit );
		}


		public static string DistToString(double dist)
		{
			string distString;

			bool neg = false;
			if( dist < 0 ) 
				neg = true;

			dist = Math.Abs( dist );

			bool moreThanOneZero;
			char dash = '-';
			char feet = '\'';
			char inch = '"';
			int ftPart = (int)(dist / 12);
			double inPart = dist - 12 * ftPart;
			// Inches within 0.01 of 12 roll into the next foot, so 71.995 prints as 6'-0.00".
			if( Math.Abs( inPart - 12) < 0.01 )
			{
				ftPart ++;
				inPart = 0;
			}

			if( ftPart != 0 ) //more then one feet
			{
				distString = ftPart.ToString();
				distString +=feet;	
				distString += dash;
				distString += inPart.ToString("F2");
				distString += inch;	
			}
			else
			{
			
				distString = inPart.ToString("F2");
				distString += inch;	
			}

			moreThanOneZero = false;
			// Only inch-only text is stripped of leading zeros, so 0.5 becomes .50". Text with
			// whole feet starts with a nonzero digit and is left as it is.
			while( ( distString.Length > 1)&&( distString.Substring( 0, 1 ) == "0" )&&( distString.Substring( 0, 2 ) != "0\"" )&&( distString.Substring( 0, 2 ) != "0\'" ) )
			{
				distString = distString.Substring( 1);
				moreThanOneZero = true;
			}

			if( moreThanOneZero )
			{
				while( ( distString.Length > 1)&&( char.IsDigit( distString[0] ) == false)&&( distString[0] != '.') )
					distString = distString.Substring( 1);

			}

			if( neg )
				distString = "-" + distString;

			return distString;
		} 

	}
}
