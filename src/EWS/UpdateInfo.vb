' Holds the outcome of an update check as exchanged over XML: an availability flag plus a location
' and version text, each kept in a private backing field that XmlSerializer reads and writes
' through the public property.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace EWS
    
    ''' <summary>
    ''' XmlType puts this type in the tempuri.org namespace, so the XML must use that namespace for
    ''' it to map back onto this class.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateInfo
        
        Private urlField As String
        
        ''' <summary>
        ''' Stays False when a response omits this element.
        ''' </summary>
        Private isAvailableField As Boolean
        
        Private newVersionField As String
        
        Public Property Url() As String
            Get
                Return Me.urlField
            End Get
            Set
                Me.urlField = value
            End Set
        End Property
        
        Public Property IsAvailable() As Boolean
            Get
                Return Me.isAvailableField
            End Get
            Set
                Me.isAvailableField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlSerializer uses the lowercase name as the element name, since no attribute renames
        ''' it.
        ''' </summary>
        Public Property newVersion() As String
            Get
                Return Me.newVersionField
            End Get
            Set
                Me.newVersionField = value
            End Set
        End Property
    End Class
    
End Namespace
