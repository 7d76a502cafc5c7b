' Data classes for XmlSerializer in the urn:OPENcontrol namespace. Each class keeps its values in
' private backing fields and exposes them through properties whose Order values fix the sequence
' of XML elements. Every setter stores the value and then raises PropertyChanged with the
' property's name, so listeners hear of each assignment, even one that repeats the current value.
' BootPhaseEnquiry carries no data members. DEFRAME maps the DE-FRAME type, and DEFIELDCONTROL
' maps DE-FIELD-CONTROL.
Imports System.Xml.Serialization
Imports System.ComponentModel

Namespace OpenControl

''' <summary>
''' AnonymousType:=True makes the serializer treat this as an inline schema type with no type name
''' of its own.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:OPENcontrol", _
 AnonymousType:=True)> _
Public Class BootPhaseEnquiry
    Implements System.ComponentModel.INotifyPropertyChanged

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' RaiseEvent does nothing when no handler is attached, so no null check is needed. Being
    ''' Protected, it is also reachable from derived classes.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class


''' <summary>
''' The XML type name keeps its hyphen through TypeName, because a VB identifier cannot contain one.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="DE-FRAME", [Namespace]:="urn:OPENcontrol")> _
Public Class DEFRAME
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' row, col and len are UShort, so each can hold only 0 to 65535.
    ''' </summary>
    Private rowField As UShort

    Private colField As UShort

    Private lenField As UShort

    ''' <summary>
    ''' text is written as base64Binary. IsNullable:=True makes a Nothing value serialize as an
    ''' element marked xsi:nil instead of being left out.
    ''' </summary>
    Private textField() As Byte

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property row() As UShort
        Get
            Return Me.rowField
        End Get
        Set
            ' The field is stored before the event is raised, so a handler that reads row already
            ' sees the new value.
            Me.rowField = value
            Me.RaisePropertyChanged("row")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property col() As UShort
        Get
            Return Me.colField
        End Get
        Set
            Me.colField = value
            Me.RaisePropertyChanged("col")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property len() As UShort
        Get
            Return Me.lenField
        End Get
        Set
            Me.lenField = value
            Me.RaisePropertyChanged("len")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=True, Order:=3)> _
    Public Property text() As Byte()
        Get
            Return Me.textField
        End Get
        Set
            Me.textField = value
            Me.RaisePropertyChanged("text")
        End Set
    End Property

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="DE-FIELD-CONTROL", [Namespace]:="urn:OPENcontrol")> _
Public Class DEFIELDCONTROL
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' strmatch and rangebyte are single base64 text elements. The other ranges are XmlArray lists
    ''' with one "item" element per value; for example, rangeint {1, 5} becomes
    ''' &lt;range-int&gt;&lt;item&gt;1&lt;/item&gt;&lt;item&gt;5&lt;/item&gt;&lt;/range-int&gt;.
    ''' </summary>
    Private strmatchField() As Byte

    Private rangebyteField() As Byte

    Private rangeintField() As Short

    ''' <summary>
    ''' rangelong and rangeulong use the 64-bit Long and ULong types, while rangeint and rangeuint
    ''' are 16-bit.
    ''' </summary>
    Private rangelongField() As Long

    Private rangeuintField() As UShort

    Private rangeulongField() As ULong

    ''' <summary>
    ''' Both range-float and range-double are held as Double arrays.
    ''' </summary>
    Private rangefloatField() As Double

    Private rangedoubleField() As Double

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("str-match", DataType:="base64Binary", IsNullable:=True, Order:=0)> _
    Public Property strmatch() As Byte()
        Get
            Return Me.strmatchField
        End Get
        Set
            ' As in DEFRAME, each setter stores the array reference and then raises
            ' PropertyChanged with the property's name.
            Me.strmatchField = value
            Me.RaisePropertyChanged("strmatch")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("range-byte", DataType:="base64Binary", IsNullable:=True, Order:=1)> _
    Public Property rangebyte() As Byte()
        Get
            Return Me.rangebyteField
        End Get
        Set
            Me.rangebyteField = value
            Me.RaisePropertyChanged("rangebyte")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArray("range-int", IsNullable:=True, Order:=2), _
     System.Xml.Serialization.XmlArrayItem("item", IsNullable:=False)> _
    Public Property rangeint() As Short()
        Get
            Return Me.rangeintField
        End Get
        Set
            Me.rangeintField = value
            Me.RaisePropertyChanged("rangeint")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArray("range-long", IsNullable:=True, Order:=3), _
     System.Xml.Serialization.XmlArrayItem("item", IsNullable:=False)> _
    Public Property rangelong() As Long()
        Get
            Return Me.rangelongField
        End Get
        Set
            Me.rangelongField = value
            Me.RaisePropertyChanged("rangelong")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArray("range-uint", IsNullable:=True, Order:=4), _
     System.Xml.Serialization.XmlArrayItem("item", IsNullable:=False)> _
    Public Property rangeuint() As UShort()
        Get
            Return Me.rangeuintField
        End Get
        Set
            Me.rangeuintField = value
            Me.RaisePropertyChanged("rangeuint")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArray("range-ulong", IsNullable:=True, Order:=5), _
     System.Xml.Serialization.XmlArrayItem("item", IsNullable:=False)> _
    Public Property rangeulong() As ULong()
        Get
            Return Me.rangeulongField
        End Get
        Set
            Me.rangeulongField = value
            Me.RaisePropertyChanged("rangeulong")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArray("range-float", IsNullable:=True, Order:=6), _
     System.Xml.Serialization.XmlArrayItem("item", IsNullable:=False)> _
    Public Property rangefloat() As Double()
        Get
            Return Me.rangefloatField
        End Get
        Set
            Me.rangefloatField = value
            Me.RaisePropertyChanged("rangefloat")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArray("range-double", IsNullable:=True, Order:=7), _
     System.Xml.Serialization.XmlArrayItem("item", IsNullable:=False)> _
    Public Property rangedouble() As Double()
        Get
            Return Me.rangedoubleField
        End Get
        Set
            Me.rangedoubleField = value
            Me.RaisePropertyChanged("rangedouble")
        End Set
    End Property

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Same event pattern as the other two classes: with no subscriber attached, raising the event
    ''' does nothing.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
