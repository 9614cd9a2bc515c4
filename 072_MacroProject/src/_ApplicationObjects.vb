Imports EnvDTE

''' <summary>
''' Macros reach DTE only through this module, so it must stay public and keep this name.
''' </summary>
Public Module _ApplicationObjects
    '**********************************************************************
    ' _ApplicationObjects Module
    ' 
    ' Purpose: This module serves as a placeholder for the global objects
    ' defined for use in your Automation macros. In order for these 
    ' objects to be visible to your macros, they must be defined as  
    ' public members of this module. Use the recommended naming 
    ' convention "_ApplicationObjects" for this module.
    '
    ' NOTE: This module can have any number of global objects.
    '**********************************************************************

    ' Global instance of the DTE object.
    <System.ContextStaticAttribute()> Public DTE As _DTE

End Module
