''' <summary>
''' The object the add-in hands to automation clients through RequestComAddInAutomationService
''' (what a client reads as the add-in's Object). Clients call none of its members here.
''' </summary>
Public Class 撤销操作类
End Class
