Imports System
Imports System.Net.Sockets
Imports System.IO.Ports
Imports System.Drawing
Imports System.Threading.Thread
Imports STV_DLL

Partial Public Class frmControlSTV
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each field holds raw bytes of the BMP file header (file bytes 0-13). The arrays have no size
    ''' here, so each is Nothing until it is allocated.
    ''' </summary>
    Private Structure sBMP_CABECERA
        Dim bmptipo As Byte()       '0-1 19778 LES bm
        Dim bmptamfich As Byte()    '2-5 bytes en la imagen
        Dim bmpr1 As Byte()         '6-7 reservados
        Dim bmpr2 As Byte()         '8-9 reservados
        Dim bmpini As Byte()        '10-13 pix a dib
    End Structure

    ''' <summary>
    ''' The DIB header follows at file bytes 14-53. BMP stores its multi-byte values little-endian.
    ''' </summary>
    Private Structure sBMP_CABECERA_DIB
        Dim bmptamdib As Byte()     '14-17 tamaño de DIB
        Dim bmpancho As Byte()      '18-21 en pix
        Dim bmpalto As Byte()       '22-25 en pix
        Dim bmpplanoscolor As Byte()'26-27 planos de color 1
        Dim bmpbpp As Byte()        '28-29 bits por pixel
        Dim bmpcomp As Byte()       '30-33 comprension
        Dim bmptamdat As Byte()     '34-37 tamaño de datos
        Dim bmphres As Byte()       '38-41 res horizontal
        Dim bmpvres As Byte()       '42-45 res vertical
        Dim bmpcolpal As Byte()     '46-49 num colores de la paleta
        Dim bmpimpcol As Byte()     '50-53 num colores importantes
    End Structure


    ''' <summary>
    ''' ip must equal the DataGridView row name, because devices are found by searching the grid for
    ''' it.
    ''' </summary>
    Friend Structure sEquipo

        ''' <summary>La ip es igual que el name del datagridview y sirve para buscar ip en la datagridview</summary>
        Dim ip As String

        Dim equipo As STV
        Dim incidencias As ListBox
    End Structure


    Friend Structure sEquipoFirm
        Dim ip As String
        Dim ver As String
    End Structure

End Class
