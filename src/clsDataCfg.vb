Imports System

Public Class clsDataCfg
    ''' <summary>
    ''' A 1-based Collection of modules keyed by IP address text.
    ''' </summary>
    Private m_Modules As New Collection()
    Public Shared ReadOnly Model As String = "RC32"

    Public ReadOnly Property Modules() As Collection
        Get
            Return (m_Modules)
        End Get
    End Property

    Public ReadOnly Property Modules(ByVal Index As Integer) As clsModule
        Get
            Return (CType(m_Modules.Item(Index), clsModule))
        End Get
    End Property

    Public ReadOnly Property Modules(ByVal Key As String) As clsModule
        Get
            Return (CType(m_Modules.Item(Key), clsModule))
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Index As Integer) As clsModule
        Get
            Return (Modules(Index))
        End Get
    End Property

    ''' <summary>
    ''' Re-keys a module after its IP changes. It relies on Order matching the module's 1-based
    ''' position in the collection.
    ''' </summary>
    Public Function UpdateMduKeyIP(ByVal mduUpdate As clsModule) As Boolean
        Try
            ' An unchanged address returns at once, without removing anything.
            If (mduUpdate.KeyIP = mduUpdate.IPAddress) Then
                Return (True)
            End If

            ' Khai bao
            Dim mduNext As clsModule = Nothing
            Dim mduPrev As clsModule = Nothing

            ' Neu module cu la module cuoi thi ko can lay mdu tiep theo
            If (mduUpdate.Order <> Modules.Count) Then
                ' Neighbours are read before the removal, while positions still match Order.
                mduNext = Modules(mduUpdate.Order + 1)
            End If

            ' Neu module cu la module dau thi ko can lay mdu phia truoc
            If (mduUpdate.Order <> 1) Then
                mduPrev = Modules(mduUpdate.Order - 1)
            End If

            ' A new IP that another module holds would make Add fail after the removal, so the
            ' module keeps its old key.
            If m_Modules.Contains(mduUpdate.IPAddress) Then
                Return (False)
            End If

            ' Cap nhat Key moi (Loai bo key cu va them key moi)
            m_Modules.Remove(mduUpdate.KeyIP)
            mduUpdate.KeyIP = mduUpdate.IPAddress

            ' Neu as = null thi co nghia la chi co 1 module, as = cai truoc(module cuoi) thi add vao sau nguoc lai add vao truoc
            If (mduNext Is Nothing And mduPrev Is Nothing) Then
                m_Modules.Add(mduUpdate, mduUpdate.KeyIP)
            Else
                If (Not mduPrev Is Nothing) Then
                    ' After the removal the previous module still sits at Order - 1, so adding
                    ' after it puts the module back at Order.
                    m_Modules.Add(mduUpdate, mduUpdate.KeyIP, , CInt(mduPrev.Order))
                Else
                    ' The next module now sits at Order, so adding before it puts the module back at
                    ' Order.
                    m_Modules.Add(mduUpdate, mduUpdate.KeyIP, CInt(mduUpdate.Order))
                End If
            End If

            Return (True)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return (False)
        End Try
    End Function

End Class
