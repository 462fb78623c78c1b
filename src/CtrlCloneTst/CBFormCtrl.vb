' Captures a Windows Forms control as a serializable snapshot: its type name, its namespace and a
' Hashtable of property values, tied to a clipboard data format named after this class's full type
' name. The control constructor fills the snapshot, while the parameterless one leaves the table
' empty.
Imports System.ComponentModel
Imports System.Windows.Forms.DataVisualization.Charting

Namespace CtrlCloneTst
    <System.Serializable()> _
    Public Class CBFormCtrl
        ''' <summary>
        ''' Shared by all instances and set once by the shared constructor before any member is
        ''' used.
        ''' </summary>
        Private Shared m_format As DataFormats.Format
        Private m_ctrlName As String
        Private m_propertyList As System.Collections.Hashtable
        Private m_partialName As String

        Shared Sub New()
            m_format = DataFormats.GetFormat(GetType(TALRATIX.CtrlCloneTst.CBFormCtrl).FullName)
        End Sub

        Shared ReadOnly Property Format() As DataFormats.Format
            Get
                Return m_format
            End Get
        End Property

        Public Property CtrlName() As String
            Get
                Return m_ctrlName
            End Get
            Set(ByVal value As String)
                m_ctrlName = value
            End Set
        End Property

        Public Property PartialName() As String
            Get
                Return m_partialName
            End Get
            Set(ByVal value As String)
                m_partialName = value
            End Set
        End Property

        Public ReadOnly Property PropertyList() As System.Collections.Hashtable
            Get
                Return m_propertyList
            End Get
        End Property

        ' usato per serializzazione
        Public Sub New()
            m_propertyList = New Hashtable()
        End Sub

        ''' <summary>
        ''' Only properties whose type is serializable are stored, keyed by property name, with the
        ''' value read from ctrl.
        ''' </summary>
        Public Sub New(ByVal ctrl As Control)

            m_propertyList = New Hashtable()

            CtrlName = ctrl.GetType().Name
            PartialName = ctrl.GetType.Namespace
            Dim propCollection As PropertyDescriptorCollection = System.ComponentModel.TypeDescriptor.GetProperties(ctrl)

            Dim currProp As PropertyDescriptor

            For Each currProp In propCollection
                Try
                    If currProp.PropertyType.IsSerializable Then
                        ' A getter that throws, or a duplicate name that makes Add throw, is
                        ' traced and skipped, so one bad property does not stop the copy.
                        m_propertyList.Add(currProp.Name, currProp.GetValue(ctrl))
                    End If
                Catch ex As Exception


                    System.Diagnostics.Trace.WriteLine(ex.Message)
                    ' ignora un erroe su el proprieta
                End Try
            Next
        End Sub
    End Class
End Namespace
