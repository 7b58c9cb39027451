Imports System.IO
Imports System.Reflection
Imports System.Text
Namespace AppSettings
''' <summary>
''' Strings de associação estática.
''' </summary>
Friend Class EmbeddedStringTable
    
    ''' <summary>A matriz binária das strings.</summary>
    Friend Shared ReadOnly StringBytes() As Byte
    
    ''' <summary>Preenche os dados estáticos no momento da inicialização.</summary>
    Shared Sub New()
        ' Use caminho inicializador para garantir que os campos sejam inicializados uma vez apenas.
        If StringBytes Is Nothing Then
            ' Obtém o nome de montagem e abre a montagem inicial para processamento.
            Dim asm As Assembly = Assembly.GetExecutingAssembly()
            
            ' Obtenha acesso a um stream de dados binário da montagem.
            Dim stream As IO.Stream = asm.GetManifestResourceStream(asm.GetName().Name & "" & asm.GetName().Name & "")
            
            ' Copie dados para a matriz de bytes.
            EmbeddedStringTable.StringBytes = ResourceStreamReader.ReadAllBytes(stream)
        End If
    End Sub
    
    ''' <summary>Representa cabeçalho de string no formato interno do IL.</summary>
    Friend Shared Function ReadString(ByVal offset As Integer) As String
        ' Interpretar formato de comprimento de máscara interna do .NET.
        Dim length As Integer = 0
        
        ' Verifique se este é um caso de byte de comprimento único.
        If ((EmbeddedStringTable.StringBytes(offset) And 128) = 0) Then
            ' Leia o comprimento de um byte (0-7Fh).
            length = EmbeddedStringTable.StringBytes(offset)
            ' Top bit clear: a one-byte length from 0 to 127.
            offset += 1
        Else
            ' Verifique se este é um caso de 2 bytes de comprimento.
            If ((EmbeddedStringTable.StringBytes(offset) And 64) = 0) Then
                ' Leia o comprimento de dois bytes (80h,0-FFh,0-FFh).
                length = ((EmbeddedStringTable.StringBytes(offset) And -129) << 8)
                ' The top bits 10 leave a 14-bit length, e.g. bytes 81h 02h give 258.
                length = (length Or EmbeddedStringTable.StringBytes((offset + 1)))
                offset = offset + 2
            Else
                ' Verifique se este é um caso de 4 bytes de comprimento válido.
                length = ((EmbeddedStringTable.StringBytes(offset) And -193) << 24)
                length = (length Or (CInt(EmbeddedStringTable.StringBytes((offset + 1))) << 16))
                length = (length Or (CInt(EmbeddedStringTable.StringBytes((offset + 2))) << 8))
                length = (length Or EmbeddedStringTable.StringBytes((offset + 3)))
                offset = offset + 4
            End If
        End If
        
        ' A zero length returns Empty without reading any data bytes.
        If length < 1 Then
            Return String.Empty
        End If
       
        ' Leia a seqüência de bytes.
        Dim str As String = Encoding.Unicode.GetString(EmbeddedStringTable.StringBytes, offset, length)
        ' Interning makes repeated reads of one offset return the same instance.
        Return String.Intern(str)
    End Function
End Class
End Namespace
