Imports System.Reflection
Imports Microsoft.VisualBasic

Public Class AssemblyInfo
    Dim myType As Type

    Sub New()
        myType = GetType(FrmMain)

    End Sub

    Public ReadOnly Property AsmName() As String
        Get
            Return myType.Assembly.GetName.Name.ToString
        End Get
    End Property

    Public ReadOnly Property AsmFQName() As String
        Get
            Return myType.Assembly.GetName.FullName.ToString
        End Get
    End Property

    Public ReadOnly Property CodeBase() As String
        Get
            Return myType.Assembly.CodeBase
        End Get
    End Property

    Public ReadOnly Property Copyright() As String
        Get
            Dim attributeType As Type = GetType(AssemblyCopyrightAttribute)
            Return CType(myType.Assembly.GetCustomAttributes(attributeType, False)(0), AssemblyCopyrightAttribute).Copyright
        End Get
    End Property

    Public ReadOnly Property Company() As String
        Get
            Dim attributeType As Type = GetType(AssemblyCompanyAttribute)
            Return CType(myType.Assembly.GetCustomAttributes(attributeType, False)(0), AssemblyCompanyAttribute).Company
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            Dim attributeType As Type = GetType(AssemblyDescriptionAttribute)
            Return CType(myType.Assembly.GetCustomAttributes(attributeType, False)(0), AssemblyDescriptionAttribute).Description
        End Get
    End Property

    Public ReadOnly Property Product() As String
        Get
            Dim attributeType As Type = GetType(AssemblyProductAttribute)
            Return CType(myType.Assembly.GetCustomAttributes(attributeType, False)(0), AssemblyProductAttribute).Product
        End Get
    End Property

    Public ReadOnly Property Title() As String
        Get
            Dim attributeType As Type = GetType(AssemblyTitleAttribute)
            Return CType(myType.Assembly.GetCustomAttributes(attributeType, False)(0), AssemblyTitleAttribute).Title
        End Get
    End Property

    Public ReadOnly Property Version() As String
        Get
            Return myType.Assembly.GetName.Version.ToString
        End Get
    End Property

End Class
