Option Strict On
Option Explicit On 
Imports EnvDTE

Public Module EnvironmentEvents

    <System.ContextStaticAttribute()> Public WithEvents DTEEvents As DTEEvents

    <System.ContextStaticAttribute()> Public WithEvents DocumentEvents As DocumentEvents

    <System.ContextStaticAttribute()> Public WithEvents WindowEvents As WindowEvents

    <System.ContextStaticAttribute()> Public WithEvents TaskListEvents As TaskListEvents

    <System.ContextStaticAttribute()> Public WithEvents FindEvents As FindEvents

    <System.ContextStaticAttribute()> Public WithEvents OutputWindowEvents As OutputWindowEvents

    <System.ContextStaticAttribute()> Public WithEvents SelectionEvents As SelectionEvents

    <System.ContextStaticAttribute()> Public WithEvents BuildEvents As BuildEvents

    <System.ContextStaticAttribute()> Public WithEvents SolutionEvents As SolutionEvents

    ''' <summary>
    ''' SolutionItemsEvents and MiscFilesEvents share a type but are filled from separately named
    ''' sources.
    ''' </summary>
    <System.ContextStaticAttribute()> Public WithEvents SolutionItemsEvents As ProjectItemsEvents

    <System.ContextStaticAttribute()> Public WithEvents MiscFilesEvents As ProjectItemsEvents

    <System.ContextStaticAttribute()> Public WithEvents DebuggerEvents As DebuggerEvents

End Module
