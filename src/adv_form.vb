' Holds one assembly-wide ActiveX web browser reference, declared WithEvents so Handles clauses
' can bind its events.
Option Explicit On

Module adv_form
Friend WithEvents AxWebBrowser1 As AxSHDocVw.AxWebBrowser


End Module
