''' <summary>
''' Holds regular-expression pattern constants for checking or pulling out user input: single-letter
''' codes, category codes, numbers, periods, dates, times, names and email addresses. Each constant
''' is a plain string, so the caller chooses the Regex method and options. Patterns wrapped in ^...$
''' test the whole input, while the lookbehind patterns extract pieces from a longer string. Many
''' alternatives end in ^\s*$ so blank input passes, and commas inside brackets are literal
''' characters, not separators.
''' </summary>
Public Class velvatixRegex

#Region " Wildcard Definations "
   Public Const YesBlank As String = "^[Y,y]{1}$|^\s*$"          ' for Y only
   Public Const YesNoBlank As String = "^[Y,y,N,n]{1}$|^\s*$"    ' for Y and N and blank
   Public Const YesNo As String = "^[Y,y,N,n]{1}$"               ' for Y or N 
   ''' <summary>
   ''' Exactly one character from Y, hyphen or whitespace, or the empty string. Two spaces fail
   ''' here, while YesBlank accepts them.
   ''' </summary>
   Public Const YesBlankMinus As String = "^[Y\-\s]$|^$"

   ''' <summary>
   ''' The fixed letter is followed by exactly one digit, or the input is blank. Under default
   ''' case-sensitive matching, "A3" passes while "A12" and "a3" fail.
   ''' </summary>
   Public Const ACategory As String = "^[A][0-9]$|^\s*$"
   Public Const CCategory As String = "^[C][0-9]$|^\s*$"
   Public Const FCategory As String = "^[F][0-9]$|^\s*$"
   Public Const ICategory As String = "^[I][0-9]$|^\s*$"
   Public Const MCategory As String = "^[M][0-9]$|^\s*$"
   Public Const TCategory As String = "^[T][0-9]$|^\s*$"

   Public Const AnalCat As String = "^[A-Z][0-9]$"

   Public Const PaymentMethod As String = "^[B,C,S,\s]$|^\s*$"
   Public Const PaymntTrm As String = "^[M,N,\s]$|^\s*$"

   ''' <summary>
   ''' A {0,n} count lets the empty string pass. For TwoDigitNumber, "" and "42" match while "123"
   ''' fails.
   ''' </summary>
   Public Const OneDigitNumber As String = "^[0-9]{0,1}$"
   Public Const TwoDigitNumber As String = "^[0-9]{0,2}$"
   Public Const ThreeDigitNumber As String = "^[0-9]{0,3}$"

   ''' <summary>
   ''' Only the characters are restricted, so "1,2.3.4" passes and the value still has to be parsed.
   ''' </summary>
   Public Const Number As String = "^[0-9,\.,\,,\s]*$" 'to allow number, . or , and space
   Public Const NInteger As String = "^[0-9]*$"
   ''' <summary>
   ''' At least one digit is required, with an optional single sign: "-12" and "+7" pass, while ""
   ''' and "+" fail.
   ''' </summary>
   Public Const IntegerString As String = "^\-[0-9]+$|^\+[0-9]+$|^[0-9]+$"
   Public Const DecimalString As String = "^[0-9,\.,\,]+$|^\-[0-9,\.,\,]+$|^\+[0-9,\.,\,]+$"
   Public Const DC As String = "^[D,C]$"

      Public Const MCOperator As String = "^[\*,\/]$"

#Region " Period Input "

   ''' <summary>
   ''' Accepts a period then a year ("3/2024"), a year then a period ("2024.3"), exactly seven
   ''' digits, or blank.
   ''' </summary>
   Public Const Period As String = "^[0-9]{1,3}[\-,\/,\.][0-9]{2,4}$|^[0-9]{4}[\-,\/,\.][0-9]{1,3}$|^[0-9]{7}$|^\s*$"

   ''' <summary>
   ''' The relative forms add a signed offset such as "+2" and the letter "C", and they drop the
   ''' seven-digit form. These three strings are identical.
   ''' </summary>
   Public Const PeriodRelative As String = "^[0-9]{1,3}[\-,\/,\.][0-9]{2,4}$|^[0-9]{4}[\-,\/,\.][0-9]{1,3}$|^[\+,\-][0-9]+$|^\s*$|^C$" 'Relative period, relative to current period
   Public Const PeriodRelativeFrom As String = "^[0-9]{1,3}[\-,\/,\.][0-9]{2,4}$|^[0-9]{4}[\-,\/,\.][0-9]{1,3}$|^[\-,\+][0-9]+$|^\s*$|^C$" 'Relative period, relative to FROMPERIOD
   Public Const PeriodRelativeTo As String = "^[0-9]{1,3}[\-,\/,\.][0-9]{2,4}$|^[0-9]{4}[\-,\/,\.][0-9]{1,3}$|^[\-,\+][0-9]+$|^\s*$|^C$" 'Relative period, relative to TOPERIOD

#End Region

#Region " Date Input "
   ''' <summary>
   ''' The three digit groups are checked only for length and separator, not for value or order.
   ''' DateRelative swaps the eight-digit form for a signed offset or "T".
   ''' </summary>
   Public Const EntryDate As String = "^[0-9]{1,2}[\-,\/,\.][0-9]{1,2}[\-,\/,\.][0-9]{2,4}$|^[0-9]{8}$|^\s*$" 'Date input
   Public Const DateRelative As String = "^[0-9]{1,2}[\-,\/,\.][0-9]{1,2}[\-,\/,\.][0-9]{2,4}$|^[\+,-][0-9]+$|^T$|^\s*$"
#End Region

   ''' <summary>
   ''' For example, "5.25" and ",5" pass, and "12" and "" pass, while "123" fails.
   ''' </summary>
   Public Const ConvTolerance As String = "^[0-9]{0,2}[\.\,][0-9]{1,3}$|^[0-9]{0,2}$|^$"
   Public Const ConsolidateRate As String = "^[0-9,\.,\,]+$|^$"

   Public Const Telephone As String = "^[0-9,\-,\(,\),\s,\.]*$"

   Public Const BudgetCode As String = "^[B-K]$"
   Public Const LedgerCode As String = "^[A-K]$"
   Public Const SequenceMode As String = "^[A,M,D,E]$"

   Public Const AssetStatus As String = "^[S,D]$|^$"
   Public Const AssetInd As String = "^[I,D,V]$|^[\s]*$"
   Public Const DepnMethod As String = "^[S,D,B,M,T,J]$|^[\s]*$"
   Public Const ItemAllocationMethod As String = "^[F,E,L,M,B,O,S,\s]$|^$"
   Public Const ItemUpdatePrice As String = "^[O,I,Y,\s]$|^$"
   Public Const ItemAssemblyLevel As String = "^[0-9,\s]$|^$"
   Public Const ProcessComp As String = "^[D,P]$|^$"
   Public Const ItemStockTakeFreq As String = "^[0-9]*$|^$"

#Region " Date and Time "
   ''' <summary>
   ''' Month and day are limited only by digit shape, so "2024-13-35" still matches.
   ''' </summary>
   Public Const YYYY_MM_DD As String = "^[0-9]{4}[\-,\/,\.,\\,\s][0-1]{0,1}[0-9][\-,\/,\.,\\,\s][0-3]{0,1}[0-9]$" 'format YYYY.MM.DD, YYYY-MM-DD or YYYY\MM\DD or YYYY/MM/DD

   ''' <summary>
   ''' The leading group takes two to four digits, so both "240131" and "20240131" match.
   ''' </summary>
   Public Const YYYYMMDD As String = "^[0-9]{2,4}[0-1][0-9][0-3][0-9]$"
   Public Const HH_MM_SS As String = "^[0-9]{1,2}[\-,\/,\.,\\,\:,\s][0-9]{1,2}[\-,\/,\.,\\,\:,\s][0-9]{1,2}$"
   Public Const HH_MM As String = "^[0-9]{1,2}[\-,\/,\.,\\,\:,\s][0-9]{1,2}$"
#End Region

   ''' <summary>
   ''' Regex.Matches on "SRV:ABC1" yields "SRV" from the start and "ABC1" after the colon. A single
   ''' Match returns only the leading "SRV".
   ''' </summary>
   Public Const Database As String = "(?<=[\:])[A-Z,0-9,\*]*|^[A-Z,0-9,\*]*"
   Public Const AlphaNumericExt As String = "(?<=[\:])[^\:]*|^[^\:]*"
   Public Const AlphaNumericExt2 As String = "(?<=[\:])[A-Z,a-z,0-9,\&,\-,\/,_,\.,\*,\s]*|^[A-Z,a-z,0-9,\&,\-,\/,_,\.,\*,\s]*"
   Public Const Mask As String = "(?<=[\:])[A-Z,a-z,0-9,\-,\/,_,\.,\*]*|^[A-Z,a-z,0-9,\-,\/,_,\.,\*]*"
   ''' <summary>
   ''' This pattern is unanchored and can match empty text, so IsMatch is true for any string.
   ''' </summary>
   Public Const AphaNumeric As String = "[A-Z,a-z,0-9]*"

   ''' <summary>
   ''' For example, "ANAL_F1" gives "F1", "AnalDescI8" gives "I8" and "x/C3/y" gives "C3". The Nc
   ''' and NC alternatives match a whole name that starts that way and ends in a digit.
   ''' </summary>
   Public Const AnalysisHeader As String = "(?<=ANAL_)[A-Z][0-9]$|(?<=ANAL)[A-Z][0-9]$|(?<=Anal)[A-Z][0-9]$|(?<=[\\\/])[A-Z][0-9](?=[\\\/]+)|(?<=[\\\/])[A-Z][0-9]$|^Nc.+[0-9]$|^NC.+[0-9]$|(?<=AnalDesc)[A-Z][0-9]$" 'That means Anal_F1 or Anal_I8 etc.
   Public Const ControlPrefix As String = "btn|bts|lab|txt" ' control prefix btn=button, txt=textbox, lab=label

   ''' <summary>
   ''' This pattern is unanchored, so it finds an address inside longer text. The domain ending must
   ''' be one of the listed words or any two letters.
   ''' </summary>
   Public Const email As String = "[A-Za-z0-9._%+-]+@[A-Za-z0-9.-]+\.(com|org|net|gov|mil|biz|info|mobi|name|aero|jobs|museum|[A-Za-z]{2})"
#End Region
End Class
