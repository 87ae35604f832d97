Option Explicit On

Imports DevExpress
Imports DevExpress.XtraEditors

''' <summary>
''' This module has no members; the permission flags live in modSchedulerRights.
''' </summary>
Module modGlobals


End Module
