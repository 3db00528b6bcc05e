''' <summary>
''' Fills up to four tabs from a dictionary keyed 1 to 4: each key present passes its list to the
''' matching MenuDiasHorIncomp control, and each key absent hides the matching tab, all under a wait
''' cursor.
''' </summary>
Public Class JDiasHorIncomp

    Public Sub PopulateForm(ByVal DictDiasHorIncompDoc As Dictionary(Of Integer, List(Of InovarServices.DALDTOsPESSOAL.DTOValidadorDadosFunc)))

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        ' Keys outside 1 to 4 are ignored. For example, keys 1 and 3 fill MenuDiasHorIncomp1 and
        ' MenuDiasHorIncomp3, and hide tabFevereiro and tabAbril.
        For i As Integer = 1 To 4
            If DictDiasHorIncompDoc.ContainsKey(i) Then
                Select Case i
                    Case 1
                        MenuDiasHorIncomp1.PopulateForm(DictDiasHorIncompDoc(i))
                    Case 2
                        MenuDiasHorIncomp2.PopulateForm(DictDiasHorIncompDoc(i))
                    Case 3
                        MenuDiasHorIncomp3.PopulateForm(DictDiasHorIncompDoc(i))
                    Case 4
                        MenuDiasHorIncomp4.PopulateForm(DictDiasHorIncompDoc(i))
                End Select
            Else
                Select Case i
                    Case 1
                        tabJaneiro.Hide()
                    Case 2
                        tabFevereiro.Hide()
                    Case 3
                        tabMarco.Hide()
                    Case 4
                        tabAbril.Hide()
                End Select
            End If
        Next

        ' Restores the cursor only after all four keys have been handled.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub

End Class
