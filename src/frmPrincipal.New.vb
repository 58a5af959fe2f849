' Holds the main form's working state: unit-conversion factors, five independent calculator
' instances, and parallel tables of commercial bar and stirrup sizes with their areas.
Imports DimCirsoc201.clsPlanoVistaAntes

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Multiplying a square-metre area gives square centimetres, e.g. 0.000113 × 10000 = 1.13 cm².
    ''' </summary>
    Private CON_M2_A_CM2 = 10000
    Private CON_M_A_CM = 100

    '..Objetos de Clase..........................................
    Private mcCalcula_F As New DimCirsoc201_2005
    Private mcCalcula_V As New DimCirsoc201_2005
    Private mcCalcula_O As New DimCirsoc201_2005
    Private mcCalcula_C As New DimCirsoc201_2005
    Private mcCalcula_P As New DimCirsoc201_2005

    ''' <summary>
    ''' Diameters in metres, index-aligned with the areas table below, so 0.012 pairs with 0.000113.
    ''' </summary>
    Private mf_Barras_Comerciales_Diametros = New Double() {0.0042, 0.006, 0.008, 0.01, 0.012, 0.016, 0.02, 0.025, 0.032, 0.04}
    'modificacion del 1/4/2015
    Private mf_Barras_Comerciales_Areas = New Double() {0.000014, 0.000028, 0.00005, 0.00007850, 0.000113, 0.000201, 0.000314, 0.000491, 0.000804, 0.001257}
    ''' <summary>
    ''' Millimetre values of the last six commercial diameters, 0.012 through 0.04 m.
    ''' </summary>
    Private mi_Barras_Diametros_Usados = New Integer() {12, 16, 20, 25, 32, 40}
    'ESTRIBOS
    Private mf_Estribos_Diametros = New Double() {0.0042 * 1000, 0.006 * 1000, 0.008 * 1000, 0.01 * 1000, 0.012 * 1000, 0.016 * 1000, 0.02 * 1000, 0.025 * 1000}
    'directriz 1/4/2015.
    Private mf_Estribos_Area = New Double() {0.000014, 0.000028, 0.00005, 0.0000785, 0.000113, 0.000201, 0.000314, 0.000491}
    Private mbComputarMandrilDoblado As Boolean = False

    'barras a usar.
    Private msArticuloF As String = ""
    'Factor de área de las alas parra transformarlo en área de alma
    Private mfDeltaAletas As Double = 1.0
    'Porcentaje de armadura
    Private mfRelacionArmaduras As Double = 1.0
    'Esfuerzo de Máxima Demanda de Plasticidad Compresión
    Private mfEMDPcx As Double = 9999999999
    Private mfEMDPcy As Double = 9999999999

    Private mbPreguntarConversion_F As Boolean = True

    ''' <summary>
    ''' InitializeComponent creates the designer controls, so it must run before any code uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
