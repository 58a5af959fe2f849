<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ' Esta cte. representa los diferentes tipos de sección con su esfuerzo
    ' (F)lexión, (V)erificación, (O)blicua, (C)orte, Pando(e)o
    ' SECCIONES QUE ADMITE ESTE PROGRAMA:
    Private Const CON_F_RECTANGULAR_ASIMETRICA As Integer = 0
    ''' <summary>
    ''' The section codes run from 0 to 13 with no gaps, grouped by analysis in the order F (0–4), V
    ''' (5–7), O (8–9), C (10–11) and P (12–13). A code is distinguished from another only by its
    ''' number, so every value must stay unique. Inserting a code shifts every range after it.
    ''' </summary>
    Private Const CON_F_T_ASIMETRICA As Integer = 1
    Private Const CON_F_RECTANGULAR_DOBLE_ARMADURA As Integer = 2
    Private Const CON_F_RECTANGULAR_4_CARAS_IGUALES As Integer = 3
    Private Const CON_F_CIRCULAR As Integer = 4
    Private Const CON_V_RECTANGULAR As Integer = 5
    Private Const CON_V_SECCION_T As Integer = 6
    Private Const CON_V_CIRCULAR As Integer = 7
    Private Const CON_O_RECTANGULAR As Integer = 8
    Private Const CON_O_CIRCULAR As Integer = 9
    Private Const CON_C_RECTANGULAR As Integer = 10
    Private Const CON_C_CIRCULAR As Integer = 11
    Private Const CON_P_RECTANGULAR As Integer = 12
    Private Const CON_P_CIRCULAR As Integer = 13

    ' Armaduras que se dimensionan para cada tipo de elemento. Las superior e inferior son auxiliares, para saber qué armaduras se deben
    ' considerar principales
    Private Const CON_TOP As Integer = 0
    ''' <summary>
    ''' Top is 0 and bottom is 1. Storing a top/bottom pair by these indices needs two slots, which
    ''' in VB means an array declared with an upper bound of 1.
    ''' </summary>
    Private Const CON_BOTTOM As Integer = 1

    ' Determinación de cuál es unidad de área usada para las armaduras. Esta constante determina si el módulo se usa en M2 ó en CM2

    ' Determinación de los distintos picturebox que debemos utilizar para dibujar las barras o los diámetros de las barras
    Private Const CON_LEFT1 = 4
    Private Const CON_TOP1 = 90
    ''' <summary>
    ''' This is the vertical step between successive picture boxes in the first column. The box n
    ''' places after the first sits at 90 + 27·n, so the fourth box (n = 3) starts at 171.
    ''' </summary>
    Private Const CON_SALTO1 = 27

    ''' <summary>
    ''' The second column of boxes starts 102 pixels to the right of the first (106 − 4), and its
    ''' top is 2 pixels higher (88 against 90).
    ''' </summary>
    Private Const CON_LEFT2 = 106
    Private Const CON_TOP2 = 88
    ''' <summary>
    ''' This step equals CON_SALTO1, so the rows of both columns keep the same spacing. Changing
    ''' only one of the two steps makes the rows drift apart by the difference on every row.
    ''' </summary>
    Private Const CON_SALTO2 = 27

    ' Rango máximo de armaduras que se permiten colocar en una columna
    Private Const CON_FI_4_2 As Integer = 0
    ''' <summary>
    ''' Positions 0 to 9 follow ascending bar size. Treating two of these positions as a
    ''' smallest-to-largest range, or comparing them with &lt; and &gt;, is valid only while this
    ''' order holds.
    ''' </summary>
    Private Const CON_FI_6 As Integer = 1
    Private Const CON_FI_8 As Integer = 2
    Private Const CON_FI_10 As Integer = 3
    Private Const CON_FI_12 As Integer = 4
    Private Const CON_FI_16 As Integer = 5
    Private Const CON_FI_20 As Integer = 6
    Private Const CON_FI_25 As Integer = 7
    Private Const CON_FI_32 As Integer = 8
    ''' <summary>
    ''' This is the last position, so a list indexed by these constants needs ten entries. In VB
    ''' that means declaring an upper bound of 9.
    ''' </summary>
    Private Const CON_FI_40 As Integer = 9

    ' Determinación de la cuantía superior e inferior que se autoriza para las barras - 1% y 8%, expresado en tanto por 1
    Private Const CON_COLUMNAS_CUANTIA_MINIMA As Double = 0.01
    ''' <summary>
    ''' Both limits are fractions of the gross concrete area, not percentages. For a 30 × 40 cm
    ''' column the gross area is 1200 cm², so the minimum is 0.01 × 1200 = 12 cm² and the maximum is
    ''' 0.08 × 1200 = 96 cm² of longitudinal steel. The user ratio fields further down are described
    ''' as percentages, so a comparison with these constants needs a factor of 100 (1 % = 0.01).
    ''' </summary>
    Private Const CON_COLUMNAS_CUANTIA_MAXIMA As Double = 0.08

    ' Determinación del layout para cuando la sección es circular
    Private Const CON_COLUMNAS_CIRCULARES_LAYOUT_0 As Integer = 0
    ''' <summary>
    ''' Only two circular layout codes exist, 0 and 1. A layout value outside that pair matches
    ''' neither constant.
    ''' </summary>
    Private Const CON_COLUMNAS_CIRCULARES_LAYOUT_1 As Integer = 1

    ' Determinación de los valores que se utilizan para definir una sección a la rotura
    Private Const CON_EJE_NEUTRO_INFINITO As Integer = 99999999
    ''' <summary>
    ''' Sentinel for a strain with no finite value. It is an Integer, 99999999, well inside the
    ''' Int32 range, and a Double holds it exactly, so a Double set from it still compares equal
    ''' with =. It has the same value as CON_EJE_NEUTRO_INFINITO, so an equality test cannot tell
    ''' which of the two sentinels a number came from. Keep each one in its own variable, and test
    ''' for it before using the value in arithmetic or drawing, or the result is scaled by an
    ''' enormous number.
    ''' </summary>
    Private Const CON_EPSILON_S_INFINITO As Integer = 99999999
    ''' <summary>
    ''' Negative, and one digit shorter than the two sentinels above, so it can never equal either
    ''' of them. A check for it must compare against this exact value; a general "less than zero"
    ''' test would also catch any other negative result.
    ''' </summary>
    Private Const CON_VIGA_NO_DUCTIL As Integer = -9999999 'defino que tiene un número extraño si la viga no es dúctil

    ' Determinación de un flag para saber cuando estamos calculando. Esto sirve para que si durante el proceso que se realiza entre el
    ' inicio de un procedimiento y su final se tilda el checkbox de "PONER TODO OK", el proceso se salte. De esta manera el cálculo se
    ' hace mucho más rápido. Luego de culminar el proceso, a ese flag se los blanquea para que resulten operativos los checkbox y opciones
    ' similares.
    Private mbProcesar As Boolean
    ''' <summary>
    ''' There is one hide-results flag per tab. Boolean fields start False.
    ''' </summary>
    Private mbOcultarResultados_F As Boolean, mbOcultarResultados_V As Boolean, mbOcultarResultados_C As Boolean
    Private mbOcultarResultados_O As Boolean, mbOcultarResultados_P As Boolean
    ''' <summary>
    ''' Integer fields start at 0, which equals CON_F_RECTANGULAR_ASIMETRICA. For the V, O, C and P
    ''' fields, 0 lies outside their own code ranges (5–7, 8–9, 10–11, 12–13), so an unset value can
    ''' be detected by a range check.
    ''' </summary>
    Private miTipoSeccion_F As Integer, miTipoSeccion_V As Integer
    Private miTipoSeccion_C As Integer, miTipoSeccion_O As Integer, miTipoSeccion_P As Integer
    ''' <summary>
    ''' A single As clause at the end of the list covers all three names, so each of them is a
    ''' Double and starts at 0.
    ''' </summary>
    Private mf_AsAdoptada, mf_A1sAdoptada, mf_AsTotalAdoptada As Double
    ''' <summary>
    ''' There is one flag per tab and condition, each starting False. A flag that was set on an
    ''' earlier run stays set until it is explicitly cleared.
    ''' </summary>
    Private mbHayElementosComprimidos_V As Boolean, mbHayElementosComprimidos_O As Boolean
    Private mbHayElementosTraccionados_O As Boolean, mbHayElementosComprimidos_P As Boolean, mbHayElementosTraccionados_P As Boolean

    ' Determinación de variables que me pemiten determinar una escala y ubicarme en un rectángulo para dibujar
    Private big_G As Drawing.Graphics
    ''' <summary>
    ''' All eight names share the trailing As Double. If a scale is obtained by dividing by an
    ''' extent such as mfXMax − mfXMin, a zero extent yields Infinity or NaN under Double arithmetic
    ''' instead of raising an exception. A degenerate drawing therefore does not stop the program.
    ''' </summary>
    Private mfDeltaX, mfDeltaY, mfXMax, mfXMin, mfYMax, mfYMin, mfRelacionPicture, mfRelacionDibujo As Double
    Private mfTamanioAgregado As Double

    ' Esta variable indica si se deben hacer estribos cerrados o con zunchos en cada uno de los casos
    Private mbEstribosCerrados As Boolean
    Private mbDescuentaHormigon As Boolean
    Private mfElongacionMinimaEt As Double
    Private mfEstribos_Separacion_Maxima As Double

    ' Determinación de áreas efectivas reducida en columnas longitud mayor a -2m
    Private mbAreaEfectivaReducida As Boolean
    Private mbArmaduraMinima As Boolean

    ' Determinación de los diámetros de los distintos tipos de barras que se pueden utilizar

    ' Determinación de los rangos de diámetros para las dos caras
    Private mi_Columna_Menor_Diametro, mi_Columna_Mayor_Diametro As Integer

    ' Esta variable me determina cuántos diámetros puedo utilizar en las armaduras
    Private mi_BarraCantidadDiametros As Integer

    ' Separación máxima entre barras - artículo 10.7.3.3  - Capítulo 10
    Private mf_Barra_Sep_Max_Columnas As Double

    ' Mínimo valor de la cara más chica
    Private mf_Lado_Minimo_Barras_En_Caras As Double

    ' Tomamos como cuantía superior mínima y porcentual el valor indicado por el usuario - Articulo 10.9.1 - Capítulo 10
    Private mf_Columnas_Cuantia_Minima_Usuario As Double

    ' Tomamos como cuantía inferior porcentual el valor indicado por el usuario - Artículo 10.9.1 - Capítulo 10
    Private mf_Columnas_Cuantia_Maxima_Usuario As Double

    ' Determinación de una variable que me permita saber si la columna es cuadrada y simétrica, ó lo contrario todo asimétrico
    Private mb_Columnas_Cuadradas_Simetricas As Boolean

    ' Determinación de barras para columnas circulares
    Private mi_Columnas_Circulares_Barras_Minimas As Integer

    ' Determinación del layout deseado
    Private mi_Columnas_Circulares_Esquema As Integer

    ' Determinación de variables globales al formulario 1
    Private mf_Diametro() As Double, mf_Diametro_Real() As Double
    ''' <summary>
    ''' These are declared without bounds, so they are Nothing until a ReDim. Reading an element
    ''' before that throws NullReferenceException rather than returning zero.
    ''' </summary>
    Private mf_Lado_X() As Double, mf_Lado_Y() As Double
    Private mf_Lado_X_Real() As Double, mf_Lado_Y_Real() As Double
    ''' <summary>
    ''' These are two-dimensional and have no bounds until ReDim. ReDim Preserve can only change the
    ''' last dimension, so enlarging the first one means reallocating without Preserve and refilling
    ''' the data. Keep each scaled array and its _Real counterpart at the same bounds so that one
    ''' index refers to the same bar in both.
    ''' </summary>
    Private mf_Barra_X(,) As Double, mf_Barra_Y(,) As Double, mf_Barra_X_Real(,) As Double, mf_Barra_Y_Real(,) As Double
    Private mf_Barra_Area(,) As Double

    ''' <summary>
    ''' Cantidad de barras con distinto diámetro en dirección X
    ''' </summary>
    Private mi_Barras_Cantidad_X() As Integer

    ''' <summary>
    ''' Cantidad de barras con distinto diámetro en dirección Y
    ''' </summary>
    Private mi_Barras_Cantidad_Y() As Integer

    ' Determinación de otras variables
    Private mf_Area_Total_Barras() As Double
    ''' <summary>
    ''' Ratios stored here are fractions of the gross area in the same sense as the limit constants,
    ''' unless converted from the percentage fields. Mixing the two scales makes a 1 % ratio look
    ''' like 100 %.
    ''' </summary>
    Private mf_Seccion_Cuantia() As Double
    ''' <summary>
    ''' These are Double arrays without bounds, Nothing until a ReDim, just like the other per-bar
    ''' arrays.
    ''' </summary>
    Private mf_Barras_IX() As Double, mf_Barras_IY() As Double
    Private mi_Cantidad_Barras() As Integer
    Private mf_BarrasXg As Double
    ''' <summary>
    ''' Implicit continuation after the comma keeps all three names under the single As Integer.
    ''' Each starts at 0, which is also a valid first index, so an unassigned value cannot be told
    ''' apart from a result pointing at the first bar.
    ''' </summary>
    Private mi_Barra_Mas_Traccionada, mi_Barra_Mas_Traccionada_Real,
            mi_Barra_Menos_Traccionada As Integer

    ' Decala de armados calculados que me servirán para determinar cosas en fc oblicua
    Private mf_Altura_Util As Double

    ' Determinación de variables que me permitirán dimensionar las armaduras transversales
    Private mf_Estribos() As Double
    ''' <summary>Las armaduras de la variable anterior están ordenadas de menor a mayor</summary>
    Private mi_Cantidad_Armaduras As Integer

    ''' <summary>
    ''' Estructura con todos los datos de la armadura para un esfuerzo de corte dado
    ''' </summary>
    Private miSeccionActual_O, miArmaduraElegida_O As Integer
    ''' <summary>
    ''' These are plain Integer fields, one current-section and chosen-reinforcement pair for the P
    ''' tab alongside the O pair above. They all start at 0.
    ''' </summary>
    Private miSeccionActual_P, miArmaduraElegida_P As Integer

    ''' <summary>
    ''' Rango de diámetros que se utilizan para barras en cada cara
    ''' </summary>
    Private mi_Barras_Diametro_Esquina_Rango() As Integer, mi_Barras_Cantidad_Lado_X_Minimo(,) As Integer, mi_Barras_Cantidad_Lado_X_Maximo(,) As Integer
    ''' <summary>
    ''' These are two-dimensional Integer arrays with no bounds until a ReDim. The minimum and
    ''' maximum arrays for each side are meant to be read as pairs, so giving them equal bounds
    ''' keeps one index valid in both.
    ''' </summary>
    Private mi_Barras_Cantidad_Lado_Y_Minimo(,) As Integer, mi_Barras_Cantidad_Lado_Y_Maximo(,) As Integer

    ' Determinación de la armadura necesaria y adoptada de estribos
    Private mf_EstribosAreaNecesaria, mf_EstribosAreaAdoptada As Double

    ' Determinación de los diámetros y áreas establecidos
    ''' <summary>
    ''' Each tab has its own update flag, and all of them start False.
    ''' </summary>
    Private mbActualizar_O, mbActualizar_C, mbActualizar_P As Boolean

    ' Variables necesarias para la armadura inferior de la sección F
    Private miCantidadBarrasInferiores As Integer
    ''' <summary>
    ''' A bar count, a per-layer maximum and a layer count agree only when layers = ceiling(bars /
    ''' maximum). For example, 7 bars at 4 per layer need 2 layers, and 8 bars still need 2. A
    ''' per-layer maximum of 0 leaves the layer count undefined, so it has to be at least 1 before
    ''' dividing.
    ''' </summary>
    Private miCantidadMaximaCapaInferior As Integer
    Private miCantidadCapasInferior As Integer

    ' Variables necesarias para la armadura superior de la sección F
    Private miCantidadBarrasSuperiores As Integer
    ''' <summary>
    ''' The same relation holds for the top reinforcement. For example, 3 bars with a maximum of 5
    ''' per layer fit in a single layer.
    ''' </summary>
    Private miCantidadMaximaCapaSuperior As Integer
    Private miCantidadCapasSuperior As Integer

    ' Variable donde almacenamos la cantidad de barras de la primera capa
    Private miCantidadBarrasPrimeraCapa As Integer

    ' Variable donde almacena la cantidad de barras total para cada capa
    Private miCantidadBarrasTotal As Integer

    ' Determinación de la separación de armaduras, tanto inferior como superior
    Private mfSeparacionArmaduraInferior As Double
    Private mfSeparacionArmaduraSuperior As Double

    ' Determinación de la separación mínima de barras para la armadura inferior
    Private mfSeparacionMinimaArmaduraInferior As Double

    ' Determinación de la separación minima, superior e inferior para la armadura de flexión
    Private mfSeparacionMinimaArmaduraSuperior As Double

    ' Determinación de la máxima separación posible entre barras
    Private mfSeparacionMaxima As Double
    ''' <summary>
    ''' This separation between bars in different layers is a separate value from the horizontal
    ''' separations above. Changing one leaves the others as they were.
    ''' </summary>
    Private mfSeparacionMinimaBarrasDistintaCapa As Double

    ' Determinación de la máxima separación horizontal entre barras
    Private mfSeparacionLateral As Double

    ' Determinación del recubrimiento de dimensionamiento para la armaduras superior e inferior
    Private mfRecubrimientoF As Double
    ''' <summary>
    ''' This cover is kept separately from mfRecubrimientoF, so changing the cover used for one
    ''' analysis leaves the other unchanged.
    ''' </summary>
    Private mfRecubrimientoO As Double

    ' Determinación del diámetro de los estribos de tuvieren
    Private mfDiametroEstriboF As Double
    Private mfSeparacionEstribosF As Double

    ' Determinación del diámetro de mandril doblado
    Private mfDiametroMandrilDoblado As Double

    ''' <summary>Esta variable me determina qué tipo de armado debo considerar respecto del diámetro minimo del mandril según el
    ''' Reglamento Cirsoc - Tabla 7.2, y la utilizo para adjudicarle el valor al optCircularArmado1 u optCircularArmado2</summary>
    Private miCircularEsquemaArmado_F As Integer

    ' Determinación del diámetro de las barras inferiores y superiores
    Private miDiametroBarrasInferiores As Integer
    Private miDiametroBarrasSuperiores As Integer
    Private miDiametroEstribos As Integer

    ' Variable que me determina el mensaje posterior al cálculo de armado de sección F en Panel Dimensionamiento
    Private msMensajeArmadurasF As String

    ' Determinación del artículo con que realizamos cálculos para columnas o vigas

    ' Determinación de la verificación necesaria de realizar para cada sección en particular
    Private mbTratarComoColumna As Boolean

    ' Determinación de cuál es el estado más desfavorable, para poder proceder al análisis
    Private miEstadoMasDesfavorable_F As Integer   ' F
    ''' <summary>
    ''' Each tab keeps its own governing-state field, so a run on one tab leaves the others
    ''' untouched. All of them start at 0 before any run assigns them.
    ''' </summary>
    Private miEstadoMasDesfavorable_V As Integer   ' V
    Private miEstadoMasDesfavorable_O As Integer   ' O
    Private miEstadoMasDesfavorable_P As Integer   ' P

    ' Variable que se utiliza para determinar si la más desfavorable es la posición superior o inferior

    ' Barra más comprimida - Sección F - Columna/Vigas
    Private mbBordeInferiorMasComprimido As Boolean

    ' Coeficientes de seguridad más desfavorables luego de la corrida para sección Oblicua
    Private mfCoefSeguridadMasDesfavorable_O As Double
    ' Coeficientes de seguridad más desfavorables luego de la corrida para sección Verificación
    Private mfCoefSeguridadMasDesfavorable_V As Double
    ' Coeficientes de seguridad más desfavorables luego de la corrida para sección Pandeo
    Private mfCoefSeguridadMasDesfavorable_P As Double

    ' Determinación de distintas variables necesarias para el cálculo
    Private mf_c, mf_a, mf_Alfa1, mf_Beta1, mf_k2 As Double
    ''' <summary>
    ''' The trailing As Double applies to every name in the list. These calculation fields carry no
    ''' tab suffix, unlike the per-tab fields above, so whichever run wrote them last decides what
    ''' they hold. Read them only within the calculation that set them.
    ''' </summary>
    Private mfEpsilon_c, mfEpsilon_s, mfEpsilon_s1, mfFi, mfTitaEjeNeutro As Double
    ''' <summary>
    ''' Every name in the list is a Double, including the geometry values. Division by a zero width
    ''' or depth therefore gives Infinity or NaN instead of an exception.
    ''' </summary>
    Private mf_fpc, mf_fy, mf_fc, mf_D1, mf_D1s, mf_Bw, mf_H, mf_D, mf_B, mf_Hf As Double

    ''' <summary>
    ''' This is a single count shared by every tab, since it carries no suffix. The last calculation
    ''' to write it decides its value.
    ''' </summary>
    Private miBarrasCantidad As Integer

    ' Determinación de áreas de acero
    Private mf_As, mf_A1s, mf_AsTot As Double

    ' Determinación de la capacidad por compresión de la sección h(o)rmigón y acero
    Private mf_Cc, mf_Cs, mf_Ts As Double
    ''' <summary>
    ''' Both values are Double and start at 0.
    ''' </summary>
    Private mf_Pn_max, mf_Fi_Pn_max As Double

    ' Esfuerzos para utilizar las armaduras adoptadas
    Private mf_Pn, mf_Mn As Double

    ' Valores que deben ser calculados para paneles tipo losa y compuesto por dos vigas, ó sección doble ó 4 caras iguales

    ' Relación de armaduras

    ' Recubrimientos efectivos
    Private mfRecubrimientoInferiorEfectivo As Double
    ''' <summary>
    ''' The effective covers for the top and bottom faces are stored separately. A section with
    ''' reinforcement on only one face can leave the other value at 0.
    ''' </summary>
    Private mfRecubrimientoSuperiorEfectivo As Double

    ' Captura de los distintos tamaños de letra para dimensionar las cajas de textos
    Private TamanioFont As SizeF

    ' Determinación de la variable que me determinará el ajuste cuando la variable de dibujado cambie
    Private fAjusteVertical As Double

    ' Defino variables de columnas como miembro comprimido con flexión uniaxial
    Private mfEMDM1x, mfEMDM2x, mfEMDM1y, mfEMDM2y As Double
    ''' <summary>
    ''' These EMD variables are kept apart from the mfM2x and mfMcx fields further down. Writing to
    ''' one set leaves the other untouched.
    ''' </summary>
    Private mfEMDMminx, mfEMDMminy As Double
    Private mfEMDEIx As Double
    Private mfEMDDeltansx As Double
    Private mfEMDEIy As Double
    Private mfEMDDeltansy As Double
    ''' <summary>
    ''' These are the EMD slenderness values and limits per axis, stored separately from the
    ''' mfLambda fields. Each axis compares its own λ against its own limit.
    ''' </summary>
    Private mfEMDLambdaX, mfEMDLambdaLimiteX, mfEMDLambdaY, mfEMDLambdaLimiteY, mfEMDCmx, mfEMDCmy As Double
    Private mfEMDMcx, mfEMDMcy As Double
    ' Defino variables de Rigidez, EI, Pc, radio de giro, etc
    Private mfPcx, mfEIx, mfDeltansx, mfPcy, mfEIy, mfDeltansy As Double
    ' Determinación de rigidez columnas largas
    Private miRigidezColumna As Integer
    ' Verificación de la esbeltez
    Private mfIx, mfIy, mfRadioGiroX, mfRadioGiroY, mfM2x, mfM2y, mfMcx, mfMcy, mfLambdaX, mfLambdaLimiteX As Double
    ''' <summary>
    ''' Slenderness is k·lu / r with r = √(I / A). For a 30 × 40 cm rectangle bending about the axis
    ''' parallel to the 30 cm side, r = 40 / √12 ≈ 11.5 cm; with k·lu = 300 cm that gives λ ≈ 26.
    ''' Each axis has its own λ, limit and Cm, so x and y are checked independently. A section that
    ''' passes in one direction can still fail in the other.
    ''' </summary>
    Private mfLambdaY, mfLambdaLimiteY, mfCmx, mfCmy As Double

    ' Determinación de la deformación de las armaduras traccionadas y comprimidas
    Private mfEc, mfEs As Double

    ''' <summary>
    ''' There is one flag per axis, and both start False. Setting one says nothing about the other
    ''' axis.
    ''' </summary>
    Private mbHayCargaCriticaXSuperada, mbHayCargaCriticaYSuperada As Boolean

    ' Ubicación de la parte con que solicitar la sección a compresión - En pandeo columnas oblicua
    Private miParteMasDesfavorableTraccion_P As Integer  ' Parte de la sección F (comprimida o No)

    ' Esta variable me determina si el programa debe o no preguntarme si desea convertir una barra en un conjunto
    ' con el que pueda trabajarse en el diagrama de interacción o no

    ' Determinación de ángulos para pasar de grados a radianes o al revés
    Private mfAnguloLambda As Double

    'Esta variable me determina el valor máximo de los puntos del diagrama de interacción según el eje x
    Private mfPuDiagramaMxMy As Double

    ' Variables utilizadas en las secciones de corte
    Private mfVu, mfVc, mfVs As Double
    Private mfSeparacionMaximaRamas, mfSeparacionMinimaEstribos As Double

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtBarrasCircular_F As System.Windows.Forms.TextBox
    Friend WithEvents lblFlexionCircularMensaje As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkAreaEfectivaReducida As System.Windows.Forms.CheckBox
    Friend WithEvents chkArmaduraMinima As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents picDI_O As System.Windows.Forms.PictureBox
    Friend WithEvents btnDiagramaInteraccionMxMy_O As System.Windows.Forms.Button
    Friend WithEvents btnSuperficieInteraccion As System.Windows.Forms.Button
    Friend WithEvents picSeccion5old_F As System.Windows.Forms.PictureBox
    Friend WithEvents pnlCircular_Armaduras_F As System.Windows.Forms.Panel
    Friend WithEvents lblCircularEsquema As System.Windows.Forms.Label
    Friend WithEvents optCircularArmado2 As System.Windows.Forms.RadioButton
    Friend WithEvents optCircularArmado1 As System.Windows.Forms.RadioButton
    Friend WithEvents lblAsBarra As System.Windows.Forms.Label
    Friend WithEvents txtAsBarra As System.Windows.Forms.TextBox
    Friend WithEvents lblMensajeV As System.Windows.Forms.Label
    Friend WithEvents txtFiCorte As System.Windows.Forms.TextBox
    Friend WithEvents lblFiCorte As System.Windows.Forms.Label
    Friend WithEvents chkProcedimientoDetallado_C As System.Windows.Forms.CheckBox
    Friend WithEvents lblAs_C As System.Windows.Forms.Label
    Friend WithEvents txtAs_C As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents llblMail As System.Windows.Forms.LinkLabel
    Friend WithEvents llblSitioWeb As System.Windows.Forms.LinkLabel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents dgvEsfuerzos_O_Est As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvEsfuerzos_O_Pu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvEsfuerzos_O_Mux As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvEsfuerzos_O_Muy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvEsfuerzos_C_Esr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvEsfuerzos_C_Vu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvEsfuerzos_C_Nu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvEsfuerzos_C_Mu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlCorteValoresFinales As System.Windows.Forms.Panel
    Friend WithEvents txtVu As System.Windows.Forms.TextBox
    Friend WithEvents lblVu As System.Windows.Forms.Label
    Friend WithEvents lblCorteMensajeFinal As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtVcFinal As System.Windows.Forms.TextBox
    Friend WithEvents lblVcFinal As System.Windows.Forms.Label
    Friend WithEvents txtVsFinal As System.Windows.Forms.TextBox
    Friend WithEvents lblVsFinal As System.Windows.Forms.Label
    Friend WithEvents txtFiVn As System.Windows.Forms.TextBox
    Friend WithEvents lblFiVn As System.Windows.Forms.Label
    Friend WithEvents chkZonasSinArmar_C As System.Windows.Forms.CheckBox
    Friend WithEvents lblColumnas_Rigidez As System.Windows.Forms.Label
    ''' <summary>
    ''' The 10_11 and 10_12 options select between two stiffness alternatives. Only one of them is
    ''' meant to apply at a time.
    ''' </summary>
    Friend WithEvents radColumnas_Rigidez_10_12 As System.Windows.Forms.RadioButton
    Friend WithEvents radColumnas_Rigidez_10_11 As System.Windows.Forms.RadioButton
    Friend WithEvents txtEstribos_O As System.Windows.Forms.TextBox
    Friend WithEvents lblEstribos_O As System.Windows.Forms.Label
    Friend WithEvents txtEstribos_P As System.Windows.Forms.TextBox
    Friend WithEvents lblEstribos_P As System.Windows.Forms.Label
    Friend WithEvents lblHabilitado As System.Windows.Forms.Label
    Friend WithEvents cboEstribosSeparacion As System.Windows.Forms.ComboBox
    Friend WithEvents picOK_C As System.Windows.Forms.PictureBox
    Friend WithEvents picNotOK_C As System.Windows.Forms.PictureBox
    Friend WithEvents lblRamasCantidadMensaje As System.Windows.Forms.Label
End Class
