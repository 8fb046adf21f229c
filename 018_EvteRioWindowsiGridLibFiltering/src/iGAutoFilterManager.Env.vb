' Declares the public delegate signatures for the filter-applied and column auto-filter creation
' events.
Option Explicit On
Option Strict On

#Region "Public Delegate"

Public Delegate Sub iGFilterAppliedEventHandler(ByVal sender As Object, ByVal e As iGFilterAppliedEventArgs)
Public Delegate Sub iGCreateColAutoFilterEventHandler(ByVal sender As Object, ByVal e As iGCreateColAutoFilterEventArgs)

#End Region
