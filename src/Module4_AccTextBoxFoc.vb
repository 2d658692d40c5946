''' <summary>
''' Records which of two account text boxes, upper (DATBF) or lower (CATBF), was focused when the
''' copy button was pressed; each setter given True sets its own flag and clears the other.
''' </summary>
Module Module4_AccTextBoxFoc
    '' Oberstes accounttextbox focused bei gedruecktem Kopierbutton
    Public DATBF As Boolean = False
    '' Unters accounttextbox focused bei gedruecktem Kopierbutton
    Public CATBF As Boolean = False

    Public Function DATBFocused(ByVal x) As Boolean
        If x = True Then
            DATBF = True
            CATBF = False
        End If
        If x = False Then
            DATBF = False
            CATBF = False
        End If
        Return DATBF
    End Function

    Public Function CATBFocused(ByVal x) As Boolean
        If x = True Then
            CATBF = True
            DATBF = False
        End If
        ' Unlike DATBFocused(False), which clears both, False here hands the focus flag to the
        ' upper box.
        If x = False Then
            CATBF = False
            DATBF = True
        End If
        Return CATBF
    End Function

End Module
