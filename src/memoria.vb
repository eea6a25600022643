''' <summary>
''' In-memory stores built from fixed-size String arrays, where an empty or Nothing slot counts as
''' free and occupancy is found by scanning the whole array. The flat memory and each register reach
''' slots through an integer pointer that callers set, and reading does not move it. The stack moves
''' its pointer on push and pop. regcache copies slot by slot on save and clones on load, so a
''' cached register never shares its array with a caller. Each store reports its fill as a
''' percentage with one decimal, and the counter can wrap inside a range.
''' </summary>
Public Class dado
    Public Function Aleatorio(Minimo As Long, Maximo As Long) As Long
        Randomize()
        ' Randomize reseeds from the system timer on every call. Rnd lies in [0, 1), so before
        ' CLng rounds it the product runs from Maximo down to just above Minimo. With 0 and 6, Rnd
        ' 0.95 gives 0.3, which rounds to 0.
        Aleatorio = CLng((Minimo - Maximo) * Rnd() + Maximo)
    End Function
    Public Function tirar(ByVal caras As Integer) As Long
        ' Returns 0 to caras inclusive. Each end collects only a half-width interval of values, so
        ' 0 and caras come up about half as often as inner values.
        tirar = Aleatorio(0, caras)
    End Function
End Class
Public Class memoria
    Public memory(64000) As String
    Public readpointer As Integer = 0
    Public writepointer As Integer = 0
    Public Sub add_mem_p(ByVal dataa As String)
        ' writepointer is not advanced, so repeated calls overwrite the same slot until
        ' set_write_pointer moves it.
        memory(writepointer) = dataa

    End Sub
    ''' <summary>
    ''' Returns the index of the last non-empty slot, not a count. With only slots 2 and 9 filled it
    ''' gives 9, and an empty memory gives 0.
    ''' </summary>
    Public Function used_num() As Integer

        'Creamos variables para el cálculo
        Dim x As Integer = 0
        Dim cont As Integer = 0
        Dim temp As String

        'Ciclo para contar las localidades de memoria usado
        For Each temp In memory
            If temp <> "" Then
                cont = x
            End If
            x = x + 1
        Next
        used_num = cont
    End Function
    Public Function use_percent() As Double
        Dim usadas As Double, cont As Integer
        ' The ratio is scaled to hundredths of a percent, rounded, then cut to tenths by the
        ' Integer assignment. For example, 1234 slots give 192.8125, then 193, then 19.3 stored as
        ' 19, returned as 1.9.
        usadas = Me.used_num / 64000 * 10000
        cont = CInt(usadas) / 10
        Return cont / 10
    End Function
    Public Function read_mem_p() As String
        ' Reading does not advance readpointer. Outside memory, such as after the last slot of a
        ' program that has no hardstop, it reads as an empty slot.
        If readpointer < 0 Or readpointer > memory.GetUpperBound(0) Then Return ""
        Return memory.GetValue(readpointer)
    End Function
    Public Sub clear_all()
        Dim i As Integer = 0
        For Each memoryd In memory
            memory.SetValue(Nothing, i)
            i = i + 1
        Next
    End Sub
    Public Sub set_read_pointer(ByVal point As Integer)
        readpointer = point
    End Sub
    Public Sub set_write_pointer(ByVal point As Integer)
        writepointer = point
    End Sub
    ''' <summary>
    ''' Uses an explicit index and leaves both pointers alone. Unlike read_mem_p, an index outside 0
    ''' to 64000 raises the array's exception instead of returning "".
    ''' </summary>
    Public Function read_mem_free(ByVal point As Integer)
        Return memory.GetValue(point)

    End Function
    Public Sub write_mem_free(ByVal dataa As String, ByVal point As Integer)
        memory(point) = dataa

    End Sub
    Public Function get_all_string() As String
        ' Non-empty slots appear in index order: a and b give "[MEM] [a] [b]", and an empty memory
        ' gives "[MEM]".
        Dim temp As String = "[MEM"
        Dim memoryd As String
        For Each memoryd In memory
            If memoryd <> "" Then
                temp = temp & "] [" & memoryd
        End If
        Next

        temp = temp & "]"
        Return temp
    End Function
End Class
Public Class parmem
    Public names(128000) As String
    Public memory(128000) As String
    Public Sub save_pair(ByVal name As String, ByVal datae As String)
        ' names(i) and memory(i) form one pair. An existing name keeps its slot and only its value
        ' changes, so each name appears once. A new name takes the lowest slot whose name equals
        ' Nothing, which in Visual Basic also matches "".
        If names.Contains(name) = True Then
            memory(Array.IndexOf(names, name)) = datae
        Else
            Dim x As Boolean = True
            Dim i As Integer = 0
            While x = True
                If names(i) = Nothing Then
                    names(i) = name
                    memory(i) = datae
                    x = False
                End If
                ' The scan stops after slot 128000. If no slot was free, the pair is silently not
                ' stored.
                If i >= 128000 Then
                    x = False
                End If
                i = i + 1
            End While
        End If
    End Sub

    Public Function load_pair(ByVal name As String) As String
        Dim temp As String = ""
        If names.Contains(name) = True Then
            temp = memory(Array.IndexOf(names, name))
        End If
        Return temp
    End Function
    Public Function get_all_string() As String
        Dim temp As String = "[PAIR"

        For Each namee As String In names
            If Not namee = "" Then

                temp = temp & "] [" & namee & "=" & load_pair(namee)
            End If
        Next
        temp = temp & "]"
        Return temp

    End Function
    Public Function used_num() As Integer
        'Creamos variables para el cálculo
        Dim cont As Integer = 0
        Dim temp As String
        'Ciclo para contar las localidades de memoria usado
        For Each temp In names
            If temp <> "" Then
                cont = cont + 1
            End If

        Next

        used_num = cont

    End Function


    Public Function use_percent() As Double
        Dim usadas As Double, cont As Integer
        usadas = Me.used_num / 128000 * 10000
        cont = CInt(usadas) / 10
        Return cont / 10
    End Function
End Class
Public Class pila
    Public memory(256000) As String
    Public pointer As Integer = 0
    Public Sub push(ByVal datae As String)
        memory(pointer) = datae
        pointer = pointer + 1
    End Sub
    Public Function unpush() As String
        ' Popping an empty stack gives "". Popped values stay in the array, so memlenght still
        ' sees them.
        If pointer > 0 Then
            pointer = pointer - 1
            Return memory(pointer)
        End If
        Return ""
    End Function
    Public Function memlenght() As Integer
        'Creamos variables para el cálculo
        Dim x As Integer = 0
        Dim cont As Integer = 0
        Dim temp As String
        'Ciclo para contar las localidades de memoria usado
        For Each temp In memory
            If temp <> "" Then
                cont = x
            End If
            x = x + 1
        Next
        memlenght = cont
    End Function
    Public Function use_percent() As Double
        Dim usadas As Double, cont As Integer
        usadas = Me.memlenght / 256000 * 10000
        cont = CInt(usadas) / 10
        Return cont / 10
    End Function
End Class
Public Class regcache
    Public cache(64) As reg
    Public Sub New()

        For x = 0 To 63
            cache(x) = New reg
        Next
    End Sub
    Public Sub save_reg(ByVal index As Integer, ByVal r As reg)
        Dim x As Integer = 0
        ' Copies element by element into the cached reg's own array, so later changes to r do not
        ' reach the cache.
        For Each ea In r.memory
            cache(index).memory(x) = r.memory(x)
            x += 1
        Next
        cache(index).mode = r.mode
        cache(index).pointer = r.pointer
    End Sub
    Public Function load_reg(ByVal index) As reg
        Dim r As New reg
        ' The returned reg gets its own copy of the array, so setmem on it leaves the cached copy
        ' as it was saved.
        r.memory = cache(index).memory.Clone
        r.mode = cache(index).mode
        r.pointer = cache(index).pointer
        Return r
    End Function
    Public Function memlenght() As Integer
        Dim cont As Integer = 0
        For Each ea As reg In cache
            ' Entry 64 of the 65-entry array is never filled by the constructor, so calling
            ' memlenght on it throws and the catch skips it. A reg whose only value is in slot 0
            ' reports 0 and is not counted.
            Try
                If ea.memlenght > 0 Then
                    cont += 1
                End If
            Catch ex As Exception

            End Try

        Next
        Return cont
    End Function
    Public Function use_percent() As Double
        Dim usadas As Double
        usadas = Me.memlenght / 64 * 10000
        Dim cont As Integer = CInt(usadas) / 10
        Return cont / 10
    End Function

End Class

Public Class reg 'registro
    Public pointer As Integer = 0
    Public mode As String = "str"
    Public memory(32000) As String
    ''' <summary>
    ''' Both tests match the same slots, because getmem already turns an unset slot into "".
    ''' </summary>
    Public Function isnull()
        Return getmem() = "" Or getmem() = Nothing
    End Function
    Public Sub setmem(ByVal dataa As String)
        memory(pointer) = dataa
    End Sub
    Public Function getmem() As String
        If memory.GetValue(pointer) = "" Then
            Return ""
        End If

        Return memory.GetValue(pointer)

    End Function
    Public Function memlenght() As Integer
        Dim x As Integer = 0
        Dim cont As Integer = 0
        Dim temp As String
        'Ciclo para contar las localidades de memoria usado
        For Each temp In memory
            If temp <> "" Then
                cont = x
            End If
            x = x + 1
        Next
        memlenght = cont
    End Function
    Public Function use_percent() As Double
        Dim usadas As Double
        usadas = Me.memlenght / 32000 * 10000
        Dim cont As Integer = CInt(usadas) / 10
        Return cont / 10
    End Function
    ''' <summary>
    ''' Splits the slot at pointer on ch, writes the pieces into slots 0, 1, 2 onward, and resets
    ''' pointer to 0. For example, "a,,b" with "," leaves "a", "", "b". Slots past the last piece
    ''' keep their contents.
    ''' </summary>
    Public Sub parse(ByVal ch As String)
        Dim x As Integer
        Dim pieces() As String
        Dim text As String = getmem()
        Dim piece As String
        pieces = text.Split(ch)
        x = 0
        For Each piece In pieces
            pointer = x
            If piece <> "" Then
                setmem(piece)

            Else
                setmem("")
            End If
            x = x + 1
        Next
        pointer = 0
    End Sub
    Public Sub clear()
        Dim i As Integer = 0
        For Each ea In memory
            memory(i) = ""
            i = i + 1
        Next
    End Sub
    ''' <summary>
    ''' Every non-empty slot is followed by spacer, the last included: "a" and "b" with "," give
    ''' "a,b,".
    ''' </summary>
    Public Function getjoined(ByVal spacer As String) As String
        Dim temp As String = ""
        For Each ea In memory
            If ea <> "" And ea <> Nothing Then

                temp = temp & ea & spacer
            End If
        Next
        Return temp
    End Function
    ''' <summary>
    ''' Joins the non-empty slots and writes one character per slot from index 0, so "ab" and "c"
    ''' become "a", "b", "c". Slots at or beyond the joined length are left as they were.
    ''' </summary>
    Public Sub explode()
        Dim cont As Integer = 0
        Dim joined As String = getjoined("")
        cont = joined.Length
        While cont > 0
            pointer = cont - 1
            setmem(joined.Chars(pointer).ToString)
            cont = cont - 1
        End While

    End Sub
    ''' <summary>
    ''' Each non-empty slot becomes the decimal UTF-16 code of its first character: "A" becomes
    ''' "65", and "Hi" becomes "72".
    ''' </summary>
    Public Sub tobyte()

        Dim i As Integer = 0
        For Each ea In memory
            If ea <> "" Then
                memory(i) = AscW(ea).ToString
            End If
            i = i + 1
        Next
    End Sub
    ''' <summary>
    ''' Reverses tobyte, so "65" becomes "A". The slot text is converted to a number implicitly, so
    ''' a non-numeric slot makes the call throw.
    ''' </summary>
    Public Sub bytetostring()
        Dim i As Integer = 0
        For Each ea In memory
            If ea <> "" Then
                memory(i) = ChrW(ea).ToString
            End If
            i = i + 1
        Next
    End Sub
End Class
Public Class corecounter
    Public count As Integer
    Public loopmode As Boolean = False
    Public min As Integer = 0
    Public max As Integer = 32000
    Public Sub zero()
        count = 0
    End Sub
    ''' <summary>
    ''' Leaves count unchanged, and zero sets it to 0 rather than min. A count outside the range is
    ''' pulled back only when a later suma reaches max or a resta falls below min.
    ''' </summary>
    Public Sub setloop(ByVal mina As Integer, ByVal maxa As Integer)
        min = mina
        max = maxa
        loopmodeon(True)
    End Sub
    Public Sub loopmodeon(ByVal bit As Boolean)
        loopmode = bit
    End Sub
    Public Sub suma(ByVal inte As Integer)
        If loopmode = True Then
            ' Only max is checked on the way up, and reaching max exactly is allowed. The count
            ' wraps by the range max - min: with min 0, max 10, count 8, suma(5) ends at 3.
            If count + inte >= max + 0 Then
                While count + inte > max
                    count = count - (max - min)


                End While
            End If
            count = count + inte
        Else
            count = count + inte
        End If

    End Sub
    Public Sub resta(ByVal inte As Integer)
        ' Below min the count wraps by the range max - min; count 2, resta(5) with range 0 to 10
        ' ends at 7.
        If loopmode And count - inte < min Then
            While count - inte < min

                count = count + (max - min)
            End While
            count = count - inte
        Else
            count = count - inte
        End If

    End Sub
End Class
