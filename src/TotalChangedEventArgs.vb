' Value type carrying day totals and the first and last work dates.
Option Strict Off
Option Explicit On

Imports System
Imports System.Windows.Ink

Imports TELTANORSystem.TELTANORNetBase
Imports System.Windows.Threading
Imports System.Xml.XPath
Imports System.Windows.Markup

Public Structure TotalChangedEventArgs
  Public WorkDays As Decimal
  Public Holidays As Decimal
  Public VacationDays As Decimal
  ''' <summary>
  ''' Set on its own; nothing here makes it the sum of the other counts.
  ''' </summary>
  Public TotalDays As Decimal
  Public FirstWorkDay As Date
  Public LastWorkDay As Date
End Structure
