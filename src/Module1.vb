Module Module1

    Sub Main()
        'This sub populates the qualifiers and the SKU's, then reads orders from
        'standard input, one a line as Qualifier,SKU, and writes each line back
        'with whether it is a shipped order and whether its SKU is matched.
        Dim strLine As String
        Dim arrFields() As String
        PopulateArrQualifiers()
        PopulateArrSkus()
        strLine = Console.ReadLine()
        Do While strLine IsNot Nothing
            'The added comma gives a line without a SKU an empty one.
            arrFields = (strLine & ",").Split(","c)
            Console.WriteLine(strLine & "," & IsShipSend(arrFields(0)) & "," & IsMatchedSku(arrFields(1)))
            strLine = Console.ReadLine()
        Loop
    End Sub

    Public Function IsShipSend(ByVal strQualifier) As Boolean
        'This function checks an input Qualifier against those associated with
        'shipped pharmacy orders.
        'The qualifiers reside in an array, arrQualifiers, that is populated
        'as an array-variable in a function named PopulateArrQualifiers().
        'It takes the input parameter strQualifier and loops
        'through the array looking for whether or not strQualifier
        'matches any of the array elements.
        'If the input-Qualifier is not found, function returns False.

        Dim intLoopCounter As Integer
        IsShipSend = False
        ' PopulateArrQualifiers must run first so that slots 1 to 8 hold the qualifiers. Index 0
        ' is never read, and the loop keeps going after a match, so every slot is compared.
        For intLoopCounter = 1 To 8
            If arrQualifiers(intLoopCounter) = strQualifier Then
                'Found The Qualifier !
                IsShipSend = True
            End If
        Next
    End Function

    ''' <summary>
    ''' An upper bound of 8 gives indexes 0 to 8, so nine slots, of which only 1 to 8 are used.
    ''' </summary>
    Private arrQualifiers(8) As String
    Public Function PopulateArrQualifiers()
        'This function populates the array of qualifiers associated with
        'shipped pharmacy orders.
        arrQualifiers(1) = "16"
        arrQualifiers(2) = "17"
        arrQualifiers(3) = "18"
        arrQualifiers(4) = "19"
        arrQualifiers(5) = "144"
        arrQualifiers(6) = "145"
        arrQualifiers(7) = "146"
        arrQualifiers(8) = "147"
    End Function

    Private arrSkus() As String
    Private lngSkus As Long
    Public Function PopulateArrSkus()
        'This function populates the array of SKU's for the drugs normally
        'dispensed, from the file Skus.txt in the program's own folder.
        Dim arrLines() As String
        Dim intLoopCounter As Integer
        arrLines = File.ReadAllLines(Path.Combine(AppContext.BaseDirectory, "Skus.txt"))
        lngSkus = arrLines.Length
        ReDim arrSkus(lngSkus)
        For intLoopCounter = 1 To lngSkus
            arrSkus(intLoopCounter) = arrLines(intLoopCounter - 1)
        Next
    End Function

    Public Function IsMatchedSku(ByVal strSku As String) As Boolean
        'This function checks an input SKU against the drugs normally dispensed.
        'The SKU's for the drugs reside in an array, arrSkus().
        'The function, IsMatchedSku, takes as input-variable strSku as a string and loops
        'through the array looking for whether or not strSku
        'matches any of the array elements.
        'If the input-SKU is not found, function returns False.

        Dim intLoopCounter As Integer
        IsMatchedSku = False
        ' Index 0 is skipped, so arrSkus needs an upper bound of at least lngSkus. When lngSkus is
        ' 0 the loop does not run and the result is False.
        For intLoopCounter = 1 To lngSkus
            If arrSkus(intLoopCounter) = strSku Then
                'Found The Sku !
                IsMatchedSku = True
            End If
        Next
    End Function
End Module
