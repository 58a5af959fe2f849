' Keeps the inputs, intermediate values and results of a concrete-and-steel section calculation as
' private fields, each reached through a property, plus a ShallowCopy method. Callers assign
' materials, sizes, loads, column options and slenderness data through read-write or write-only
' properties, and read results through read-only ones. Fields such as mf_fc, mf_Es, mf_Pn or the
' bar-count arrays can therefore be assigned only by code inside the class. No property here
' validates, converts or derives anything: each getter returns its field and each setter stores
' its argument. Array properties pass references rather than copies, and ShallowCopy keeps those
' arrays shared between the original and the copy.
Partial Public Class DimCirsoc201_2005

    ' Constantes
    Private Const CON_F_RECTANGULAR_ASIMETRICA As Integer = 0
    ''' <summary>
    ''' Counting the rectangular code 0 above, the F codes run 0 to 4. The V, O, C and P groups
    ''' below continue the count up to 13 with no value repeated, so one integer names both the
    ''' group and the shape. For example, a value in 0–4 is an F code, 5–7 a V code, 8–9 an O code,
    ''' 10–11 a C code and 12–13 a P code.
    ''' </summary>
    Private Const CON_F_T_ASIMETRICA As Integer = 1
    Private Const CON_F_RECTANGULAR_DOBLE_ARMADURA As Integer = 2
    Private Const CON_F_RECTANGULAR_4_CARAS_IGUALES As Integer = 3
    Private Const CON_F_CIRCULAR As Integer = 4

    ''' <summary>
    ''' The V group has three shapes, including a T section, while the O, C and P groups have only
    ''' rectangular and circular codes. A T-shaped section therefore has a code only in the F and V
    ''' groups.
    ''' </summary>
    Private Const CON_V_RECTANGULAR As Integer = 5
    Private Const CON_V_SECCION_T As Integer = 6
    Private Const CON_V_CIRCULAR As Integer = 7

    ''' <summary>
    ''' In each two-shape group the rectangular code comes first, so the circular code is the
    ''' rectangular code plus one: 8→9, 10→11 and 12→13. The same holds for V, where rectangular 5
    ''' and circular 7 are separated by the T code 6.
    ''' </summary>
    Private Const CON_O_RECTANGULAR As Integer = 8
    Private Const CON_O_CIRCULAR As Integer = 9

    ''' <summary>
    ''' Any of these codes can be passed to the write-only Caso property, whose setter accepts any
    ''' Int32 without comparing it to the 0–13 range.
    ''' </summary>
    Private Const CON_C_RECTANGULAR As Integer = 10
    Private Const CON_C_CIRCULAR As Integer = 11

    Private Const CON_P_RECTANGULAR As Integer = 12
    Private Const CON_P_CIRCULAR As Integer = 13

    ''' <summary>
    ''' The fixed ratio bounds are 0.01 and 0.08, so the upper one is eight times the lower. The
    ''' instance also holds user-entered bounds in mf_Columnas_Cuantia_Minima_Usuario and
    ''' mf_Columnas_Cuantia_Maxima_Usuario, which can differ per object while these two stay
    ''' constant.
    ''' </summary>
    Private Const CON_COLUMNAS_CUANTIA_MINIMA As Double = 0.01
    Private Const CON_COLUMNAS_CUANTIA_MAXIMA As Double = 0.08

    ''' <summary>
    ''' These are two option codes, 0 and 1, for the write-only Columnas_Rigidez property, which
    ''' stores them in mi_Columnas_Rigidez. That setter also stores any other integer unchanged.
    ''' </summary>
    Private Const CON_COLUMNAS_RIGIDEZ_FORMULA_10_11 As Integer = 0
    Private Const CON_COLUMNAS_RIGIDEZ_FORMULA_10_12 As Integer = 1

    ''' <summary>
    ''' Both markers share the value 99999999, declared as Integer. It fits within Int32 (maximum
    ''' 2,147,483,647) and widens to Double without rounding, so a comparison with a Double field
    ''' keeps the exact value. Because the neutral-axis and strain markers are equal, the number
    ''' alone does not show which of the two produced it.
    ''' </summary>
    Private Const CON_EJE_NEUTRO_INFINITO As Integer = 99999999
    Private Const CON_EPSILON_S_INFINITO As Integer = 99999999

    ''' <summary>
    ''' This negative marker is -9999999. It has the opposite sign from the two markers above and
    ''' about one tenth of their magnitude, so it cannot equal either of them.
    ''' </summary>
    Private Const CON_VIGA_NO_DUCTIL As Integer = -9999999

    ''' <summary>
    ''' The bar count is capped at 160. The Barras_Cantidad setter stores its Int32 argument in
    ''' mi_Barras_Cantidad without comparing it to this constant.
    ''' </summary>
    Private Const CON_CANTIDAD_MAXIMA_BARRAS As Integer = 160

    ''' <summary>
    ''' The six diameter indexes run 0 to 5 in the same order as the number in each name. Comparing
    ''' two indexes therefore orders the diameters: CON_FI_16 (1) is below CON_FI_25 (3), just as 16
    ''' is below 25. Six consecutive values from zero can index a six-entry array directly.
    ''' </summary>
    Private Const CON_FI_12 As Integer = 0
    Private Const CON_FI_16 As Integer = 1
    Private Const CON_FI_20 As Integer = 2
    Private Const CON_FI_25 As Integer = 3
    Private Const CON_FI_32 As Integer = 4
    Private Const CON_FI_40 As Integer = 5

    ' Variables Lectura/Escritura
    '-----------------------
    ' MATERIALES
    '-----------------------
    '1- Hormigon
    '1.1 Resistencia
    Private mf_fpc As Double '                Resistencia Prismatica
    ''' <summary>
    ''' This field can be read through fc but has no public setter, so only code inside the class
    ''' assigns it. mf_fpc, by contrast, can be set from outside, and these accessors never derive
    ''' one field from the other.
    ''' </summary>
    Private mf_fc As Double '                 Resistencia Cilindrica
    '1.2 Tension de fluencia
    Private mf_fy As Double
    ''' <summary>
    ''' Ec has a public setter, unlike mf_Es below, which has only a getter, so the two elastic
    ''' values are supplied in different ways.
    ''' </summary>
    Private mf_Ec As Double

    ' 2- Acero
    '   2.1- Recubrimiento -> ya declarada
    '   2.2- Elongacion minima Et

    '   2.4 Barras
    '   2.5- Esfuerzos por elemento
    ' 3- Datos de entrada del elemento
    '   3.1 Columnas
    ' 4- Datos de salida
    '   Columnas
    '-----------------------
    ' DEL ELEMENTO
    '-----------------------
    Private mf_Es As Double '                               Modulo de elasticidad del Acero


    '-----------------------
    ' Del Analisis
    '-----------------------
    ' Para elemento Rectangular
    Private mi_Caso As Integer
    ''' <summary>
    ''' Tension, compression and total bar areas each have a read-write property, so a caller can
    ''' overwrite a stored result. Setting ArmaduraTraccionada or ArmaduraComprimida does not change
    ''' mf_AsTot; the total is a separate field that keeps its last value until assigned itself.
    ''' </summary>
    Private mf_As As Double '                               Armadura traccionada
    Private mf_A1s As Double '                              Armadura comprimida
    Private mf_AsTot As Double '                            Armadura total
    ''' <summary>
    ''' These three bar-area limits have getters only, so they cannot be set from outside the class.
    ''' Like every Double field, they read 0 until code inside the class assigns them.
    ''' </summary>
    Private mf_AMinimaFlexion As Double '                   Armadura mínima para flexión simple
    Private mf_AMinimaCompresion As Double '                Armadura mínima para compresión pura
    Private mf_AMaximaCompresion As Double '                Armadura máxima para compresión pura
    ''' <summary>
    ''' Both message fields are Strings, which start as Nothing rather than empty text. A caller
    ''' reading Mensaje or MensajeError before anything is assigned gets Nothing and must allow for
    ''' it.
    ''' </summary>
    Private ms_Mensaje As String
    Private ms_MensajeError As String

    ''' <summary>
    ''' The four load fields are read-write through Mu, Pu, Nu and Vu. These are kept apart from
    ''' mf_Mux and mf_Muy below, so setting Mu leaves Mux and Muy unchanged.
    ''' </summary>
    Private mf_Mu As Double
    Private mf_Pu As Double
    Private mf_Nu As Double
    Private mf_Vu As Double
    ''' <summary>
    ''' The section sizes are read-write through Bw, H, D, D1 and D1s. mf_B and mf_Hf further down
    ''' can only be written from outside, through B and Hf.
    ''' </summary>
    Private mf_Bw As Double
    Private mf_H As Double
    Private mf_D As Double
    Private mf_D1 As Double
    Private mf_D1s As Double
    ''' <summary>
    ''' Both coefficients have getters only, so callers read them but cannot supply them.
    ''' </summary>
    Private mf_Fi As Double
    Private mf_Fi_Compresion_Pura As Double
    ''' <summary>
    ''' This flag is write-only through DescontarHormigon and starts as False. A caller that never
    ''' sets it leaves it False, and the flag cannot be read back from outside.
    ''' </summary>
    Private mb_DescontarHormigon As Boolean
    ''' <summary>
    ''' This value is write-only through TamanioAgregado and starts at 0 when never set. Its name
    ''' has no underscore after the prefix, unlike the fields around it.
    ''' </summary>
    Private mfTamanioAgregado As Double
    ''' <summary>
    ''' The X moments are read-write through MnX and MncX, but their Y counterparts, MnY and MncY,
    ''' have getters only. A caller can therefore overwrite the X values but not the Y values.
    ''' </summary>
    Private mf_MnX As Double
    Private mf_MnY As Double
    Private mf_MncX As Double
    Private mf_MncY As Double
    Private mf_Mn As Double

    ' Para todos las secciones
    Private mf_Pn As Double
    ''' <summary>
    ''' The maximum and minimum are separate fields from mf_Pn. All three have getters only, so none
    ''' of them can be set from outside the class.
    ''' </summary>
    Private mf_Pn_max As Double
    Private mf_Pn_min As Double
    Private mf_Po As Double '                       Resistencia maxima a compresion pura
    Private mf_Cc As Double
    Private mf_Cs As Double
    Private mf_Ts As Double
    Private mf_Vc As Double
    Private mf_Vs As Double
    Private mf_Vn As Double
    ''' <summary>
    ''' The flag and area here are both write-only through CorteTotal and AsCorte. Their defaults
    ''' are False and 0 when a caller never sets them.
    ''' </summary>
    Private mb_Corte_Total As Boolean
    Private mf_AsCorte As Double
    Private mf_Estribos_Area As Double
    Private mf_Estribos_Area_Minima As Double
    Private mf_Estribos_Separacion_Maxima As Double
    ''' <summary>
    ''' This flag is read through HayError and has no public setter. It starts as False, so a new
    ''' instance reports no error until code inside the class sets it.
    ''' </summary>
    Private mb_Error As Boolean

    Private mf_Mux As Double
    Private mf_Muy As Double
    ''' <summary>
    ''' Both values have getters only: FEstrellaC and FEstrellaCDescontar.
    ''' </summary>
    Private mf_FEstrellaC As Double
    Private mf_FEstrellaCDesc As Double
    Private mf_Alfa1 As Double
    Private mf_Beta1 As Double
    ''' <summary>
    ''' These two fields have no property at all, so only code inside the class reads or writes
    ''' them.
    ''' </summary>
    Private mf_Kc_max5 As Double
    Private mf_Kc_max4 As Double
    ''' <summary>
    ''' The section area is read-only through AreaSeccion.
    ''' </summary>
    Private mf_Area_Seccion As Double
    Private mf_B As Double
    Private mf_Hf As Double
    ''' <summary>
    ''' This single count is write-only through Barras_Cantidad. It is separate from the
    ''' per-solution array mi_Barras_Cantidad_Total.
    ''' </summary>
    Private mi_Barras_Cantidad As Int32
    ''' <summary>
    ''' This value is read-only through D_Corte.
    ''' </summary>
    Private mf_D_Corte As Double

    ''' <summary>
    ''' Like mf_Kc_max5 and mf_Kc_max4, these two fields have no accessor.
    ''' </summary>
    Private mf_Kx As Double
    Private mf_Zb As Double
    ''' <summary>
    ''' mf_c and mf_a are exposed as C and a. Visual Basic names are not case-sensitive, so obj.C
    ''' and obj.c name the same property, and so do obj.a and obj.A.
    ''' </summary>
    Private mf_c As Double
    Private mf_a As Double
    Private mf_k2 As Double
    ''' <summary>
    ''' All four strains are read-only from outside: Epsilon_s, Epsilon_s1, Epsilon_c and
    ''' Epsilon_c1.
    ''' </summary>
    Private mf_Epsilon_s As Double
    Private mf_Epsilon_s1 As Double
    Private mf_Epsilon_c As Double
    Private mf_Epsilon_c1 As Double

    ''' <summary>
    ''' This value is write-only through ElongacionMinimaEt and defaults to 0 when not set.
    ''' </summary>
    Private mf_ElongacionMinimaEt As Double
    ''' <summary>
    ''' The yield strain has a getter only, through Epsilon_y.
    ''' </summary>
    Private mf_Epsilon_y As Double
    '-----------------------
    ' Para Losas
    '-----------------------
    Private mb_EstribosCerrados As Boolean
    Private mb_LosaEstructural As Boolean


    '-----------------------
    ' Para Columnas
    '-----------------------
    Private mi_Columnas_Menor_Diametro As Int32 '                      Menor Diametro de las barras utilizadas
    ''' <summary>
    ''' This field pairs with the smaller-diameter field above. Both are write-only Int32 values, so
    ''' no accessor keeps the smaller one at or below the larger.
    ''' </summary>
    Private mi_Columnas_Mayor_Diametro As Int32 '                      Mayor Diametro de las barras utilizadas
    Private mi_Cantidad_Diametros As Int32 '                   Cantidad de diametros a utilizar
    ''' <summary>
    ''' The spacing and side-length limits are write-only Doubles. Each is 0 until a caller assigns
    ''' it.
    ''' </summary>
    Private mf_Columnas_Sep_Maxima_Entre_Ejes As Double '              Maxima separacion entre ejes de barras
    Private mf_Columnas_Lado_Minimo_Barras_En_Caras As Double '        Lado minimo a partir del cual colocar una barra en las caras
    Private mb_Columnas_Cuadradas_Simetricas As Boolean '              Indica si la columna puede ser cuadrada o simetrica
    ''' <summary>
    ''' Unlike the other column options, the two user ratio bounds have getters as well as setters.
    ''' Both start at 0 when never set.
    ''' </summary>
    Private mf_Columnas_Cuantia_Minima_Usuario As Double
    Private mf_Columnas_Cuantia_Maxima_Usuario As Double
    ''' <summary>
    ''' These two circular-section options are write-only Int32 values.
    ''' </summary>
    Private mi_Columnas_Circulares_Barras_Minimas As Int32 '           Cantidad minima de barras para secciones circulares
    Private mi_Columnas_Circulares_Esquema As Int32 '                  Indicador del esquema a utilizar en las armaduras circulares


    '-----------------------
    ' De La Salida del Analisis 
    '-----------------------
    Private mf_Recubrimiento As Double

    ' Para Columnas
    Private mf_Dx As Double
    Private mf_Dy As Double
    ''' <summary>
    ''' Every array field from here on starts as Nothing. Indexing one before a setter or code in
    ''' the class assigns it raises a NullReferenceException. Each plain array has a parallel _Real
    ''' array, such as mf_Diametro and mf_Diametro_Real, kept in its own field.
    ''' </summary>
    Private mf_Diametro() As Double
    Private mf_Diametro_Real() As Double
    Private mf_Lado_X() As Double
    Private mf_Lado_Y() As Double
    Private mf_Lado_X_Real() As Double
    Private mf_Lado_Y_Real() As Double
    ''' <summary>
    ''' These bar coordinates and areas are two-dimensional arrays. mf_Seccion_Area_Barras and
    ''' mf_Seccion_Cuantia below are one-dimensional, so the two kinds are indexed differently.
    ''' </summary>
    Private mf_Barra_X(,) As Double
    Private mf_Barra_Y(,) As Double
    Private mf_Barra_X_Real(,) As Double
    Private mf_Barra_Y_Real(,) As Double
    Private mf_Barra_Area(,) As Double
    Private mf_Seccion_Area_Barras() As Double
    Private mf_Seccion_Cuantia() As Double

    ''' <summary>
    ''' The total bar counts and the cover values are read-write arrays. A caller can either replace
    ''' the whole array or edit its elements through the returned reference.
    ''' </summary>
    Private mi_Barras_Cantidad_Total() As Int32
    Private mf_Recubrimiento_Mecanico() As Double

    ' - para secciones Rectangulares
    Private mf_Barras_IX() As Double
    Private mf_Barras_IY() As Double

    ''' <summary>
    ''' These arrays are exposed through ReadOnly properties. ReadOnly only stops a caller from
    ''' replacing the array; the getter returns the same reference, so a caller can still change its
    ''' elements, and the change shows inside the instance.
    ''' </summary>
    Private mi_Barras_Cantidad_X() As Int32 '                          Cantidad de barras en el lado superior
    Private mi_Barras_Cantidad_Y() As Int32 '                          Cantidad de barras en el lado Y
    Private mi_Barras_Cantidad_Esquina() As Int32 '                    Cantidad de barras en las esquinas (4)
    ''' <summary>
    ''' The four side-count arrays are two-dimensional Int32 arrays. Each one is read through a
    ''' ReadOnly property and can be assigned only inside the class.
    ''' </summary>
    Private mi_Barras_Cantidad_Lado_X_Minimo(,) As Int32 '            Cantidad de barras en cada lado X
    Private mi_Barras_Cantidad_Lado_X_Maximo(,) As Int32 '            Cantidad de barras en cada lado X
    Private mi_Barras_Cantidad_Lado_Y_Minimo(,) As Int32 '            Cantidad de barras en cada lado Y
    Private mi_Barras_Cantidad_Lado_Y_Maximo(,) As Int32 '            Cantidad de barras en cada lado Y
    Private mi_Barras_Diametro_X() As Int32 '                          Diametro de las barras en el lado superior
    Private mi_Barras_Diametro_Y() As Int32 '                          Diametro de las barras en el lado Y
    Private mi_Barras_Diametro_Esquina() As Int32 '                    Diametro de las barras en las esquinas (4) enum: 0 = 12; 1 = 16; 2 = 20; 3 = 25; 4 = 32; 5 = 40
    Private mi_Barras_Diametro_Esquina_Rango() As Int32 '              Rango de diametro usado en las barras de esquina

    ' - Para secciones Circulares
    Private mf_Barras_Epsilon() As Double '            Deformacion relativa de las barras
    Private mf_Barras_Sigma() As Double '                              Tension de las barras
    Private mf_Barras_Pn() As Double '                                 Carga maxima que puede resistir cada barra
    Private mf_Barras_MnX() As Double '                                Momento que generan cada barra respecto del borde derecho de la seccion
    Private mf_Barras_MnY() As Double '                                Momento que generan cada barra respecto del borde inferior de la seccion

    '-----------------------
    ' Diametros
    '-----------------------
    ' Del Estribo
    Private mf_Estribos_Diametro() As Double
    Private mf_Estribos_Separacion() As Double '           Separacion de las barras medido de eje a eje
    ''' <summary>
    ''' The solution count has a getter only, while the current index is read-write. The
    ''' Armadura_Actual setter stores any Int32 without comparing it to Cantidad_Armaduras.
    ''' </summary>
    Private mi_Cantidad_Armaduras As Int32 '               Cantidad de armaduras que se han encontrado
    Private mi_Armadura_Actual As Int32 '                  Entero que indica la solucion actual

    ' Para Compresion
    Private mf_CoeficReduccionCompresionPura As Double '   Fi para pieza comprimida
    Private mf_CoeficienteSeguridad As Double
    Private mf_Epsilon_s_Max As Double                     ' Máxima deformación de barra para x = xb

    ''' <summary>
    ''' Neutral-axis position and angle, the section edges and the effective depth all have getters
    ''' only. The bar-index fields Barra_Menos_Traccionada, Barra_Mas_Traccionada and
    ''' Barra_Mas_Traccionada_Real are the exceptions, since they also have setters.
    ''' </summary>
    Private mf_Eje_Neutro_Ordenada As Double
    Private mf_Eje_Neutro_Angulo As Double
    Private mi_Barra_Menos_Traccionada As Int32
    Private mi_Barra_Mas_Traccionada As Int32
    Private mi_Barra_Mas_Traccionada_Real As Int32
    Private mf_Borde_Mas_Comprimido_X As Double
    Private mf_Borde_Mas_Comprimido_Y As Double
    Private mf_Borde_Menos_Comprimido_X As Double
    Private mf_Borde_Menos_Comprimido_Y As Double
    Private mf_Distancia_Barra_Mas_Traccionada_Y As Double
    Private mf_Altura_Util As Double

    '-----------------------
    ' Envolventes
    '-----------------------
    ' Pandeo
    Private mi_Columnas_Rigidez As Int32
    ''' <summary>
    ''' The X and Y checks are independent read-write flags, each False by default.
    ''' </summary>
    Private mb_VerificarPandeoX As Boolean
    Private mb_VerificarPandeoY As Boolean

    ''' <summary>
    ''' The moments at both ends in each direction are read-write and default to 0.
    ''' </summary>
    Private mf_MuxTop As Double
    Private mf_MuxBottom As Double

    Private mf_MuyTop As Double
    Private mf_MuyBottom As Double


    ''' <summary>
    ''' BetaD, the two Sway flags and the four K factors are all read-write inputs.
    ''' </summary>
    Private mf_BetaD As Double
    Private mb_SwayX As Boolean
    Private mb_SwayY As Boolean
    Private mf_Kxns As Double
    Private mf_Kxs As Double
    Private mf_Kyns As Double
    Private mf_Kys As Double
    ' Por Dirección
    Private mf_Lux As Double
    Private mf_Luy As Double
    Private mf_LambdaX As Double
    Private mf_LambdaY As Double
    Private mf_LambdaLimiteX As Double
    Private mf_LambdaLimiteY As Double
    Private mf_Mminx As Double
    Private mf_Mminy As Double
    Private mf_CmxInput As Double
    Private mf_CmyInput As Double

    ''' <summary>
    ''' Every field from Cmx down to the convergence flag has a getter only, so these values are
    ''' assigned only by code inside the class. mb_ConvergenciaOK starts as False.
    ''' </summary>
    Private mf_Cmx As Double
    Private mf_Cmy As Double
    Private mf_EIx As Double
    Private mf_EIy As Double
    Private mf_Pcx As Double
    Private mf_Pcy As Double
    Private mf_Delta_nsx As Double
    Private mf_Delta_nsy As Double
    Private mf_Mcx As Double
    Private mf_Mcy As Double
    Private mb_ConvergenciaOK As Boolean

    '-----------------------
    ' Propiedades de la sección
    '-----------------------
    Private mf_Xg As Double
    Private mf_Yg As Double
    Private mf_Ix As Double
    Private mf_Iy As Double
    Private mf_RadioGiroX As Double
    Private mf_RadioGiroY As Double

    ''' <summary>
    ''' This field has no property, so only code inside the class can read or write it.
    ''' </summary>
    Private mf_RaizFc As Double

#Region "Propiedades de la sección"
    ''' <summary>
    ''' Has a getter only, in contrast with Yg just below, which also has a setter.
    ''' </summary>
    Public ReadOnly Property Xg() As Double
        Get
            Return mf_Xg
        End Get
    End Property

    ''' <summary>
    ''' The setter stores the value as given. Nothing here updates Ix, Iy or the radii of gyration
    ''' when Yg changes.
    ''' </summary>
    Public Property Yg() As Double
        Get
            Return mf_Yg
        End Get
        Set(ByVal vf_Yg As Double)
            mf_Yg = vf_Yg
        End Set
    End Property

    Public ReadOnly Property Ix() As Double
        Get
            Return mf_Ix
        End Get
    End Property

    Public ReadOnly Property Iy() As Double
        Get
            Return mf_Iy
        End Get
    End Property

    Public ReadOnly Property RadioGiroX() As Double
        Get
            Return mf_RadioGiroX
        End Get
    End Property

    Public ReadOnly Property RadioGiroY() As Double
        Get
            Return mf_RadioGiroY
        End Get
    End Property
#End Region

#Region "Resultados del Analisis"
    ''' <summary>
    ''' Stores the caller's value directly in mf_As. ArmaduraTotal keeps its own value and does not
    ''' follow.
    ''' </summary>
    Public Property ArmaduraTraccionada() As Double
        Get
            Return mf_As
        End Get
        Set(ByVal vf_Armadura As Double)
            mf_As = vf_Armadura
        End Set
    End Property
    Public Property ArmaduraComprimida() As Double
        Get
            Return mf_A1s
        End Get
        Set(ByVal vf_Armadura As Double)
            mf_A1s = vf_Armadura
        End Set
    End Property

    ''' <summary>
    ''' Setting this overwrites only mf_AsTot, with no check against the sum of ArmaduraTraccionada
    ''' and ArmaduraComprimida.
    ''' </summary>
    Public Property ArmaduraTotal() As Double
        Get
            Return mf_AsTot
        End Get
        Set(ByVal vf_Armadura As Double)
            mf_AsTot = vf_Armadura
        End Set
    End Property

    Public ReadOnly Property ArmaduraMinimaFlexion() As Double
        Get
            Return mf_AMinimaFlexion
        End Get
    End Property
    Public ReadOnly Property ArmaduraMinimaCompresion() As Double
        Get
            Return mf_AMinimaCompresion
        End Get
    End Property

    Public ReadOnly Property ArmaduraMaximaCompresion() As Double
        Get
            Return mf_AMaximaCompresion
        End Get
    End Property

    Public ReadOnly Property Pn() As Double
        Get
            Return mf_Pn
        End Get
    End Property

    Public ReadOnly Property Pn_max() As Double
        Get
            Return mf_Pn_max
        End Get
    End Property

    Public ReadOnly Property Pn_min() As Double
        Get
            Return mf_Pn_min
        End Get
    End Property
    Public ReadOnly Property Po() As Double
        Get
            Return mf_Po
        End Get
    End Property
    Public ReadOnly Property Cc() As Double
        Get
            Return mf_Cc
        End Get
    End Property
    Public ReadOnly Property Cs() As Double
        Get
            Return mf_Cs
        End Get
    End Property
    Public ReadOnly Property Ts() As Double
        Get
            Return mf_Ts
        End Get
    End Property

    Public ReadOnly Property Mn() As Double
        Get
            Return mf_Mn
        End Get
    End Property

    ' Para flexion biaxial
    Public Property MnX() As Double
        Get
            Return mf_MnX
        End Get
        Set(ByVal vf_MnX As Double)
            mf_MnX = vf_MnX
        End Set
    End Property

    Public ReadOnly Property MnY() As Double
        Get
            Return mf_MnY
        End Get
    End Property

    ''' <summary>
    ''' Settable, unlike MncY, which has a getter only.
    ''' </summary>
    Public Property MncX() As Double
        Get
            Return mf_MncX
        End Get
        Set(ByVal vf_MncX As Double)
            mf_MncX = vf_MncX
        End Set
    End Property

    Public ReadOnly Property MncY() As Double
        Get
            Return mf_MncY
        End Get
    End Property

    Public ReadOnly Property Vc() As Double
        Get
            Return mf_Vc
        End Get
    End Property
    Public ReadOnly Property Vs() As Double
        Get
            Return mf_Vs
        End Get
    End Property
    Public ReadOnly Property Vn() As Double
        Get
            Return mf_Vn
        End Get
    End Property
    Public ReadOnly Property D_Corte() As Double
        Get
            Return mf_D_Corte
        End Get
    End Property

    ''' <summary>
    ''' Write-only: a caller can set it but cannot read it back.
    ''' </summary>
    Public WriteOnly Property CorteTotal() As Boolean
        Set(ByVal vb_Corte_Total As Boolean)
            mb_Corte_Total = vb_Corte_Total
        End Set
    End Property

    ''' <summary>
    ''' Write-only, so this value cannot be read back through the class's public members.
    ''' </summary>
    Public WriteOnly Property AsCorte() As Double
        Set(ByVal vf_AsCorte As Double)
            mf_AsCorte = vf_AsCorte
        End Set
    End Property

    Public ReadOnly Property Estribos_Area() As Double
        Get
            Return mf_Estribos_Area
        End Get
    End Property

    Public ReadOnly Property Estribos_Area_Minima() As Double
        Get
            Return mf_Estribos_Area_Minima
        End Get
    End Property

    Public ReadOnly Property Estribos_Separacion_Maxima() As Double
        Get
            Return mf_Estribos_Separacion_Maxima
        End Get
    End Property

    ''' <summary>
    ''' Returns mb_Error, which is False on a new instance.
    ''' </summary>
    Public ReadOnly Property HayError() As Boolean
        Get
            Return mb_Error
        End Get
    End Property

    ''' <summary>
    ''' Write-only and stored without any range check. The CON_ constants give this field meaningful
    ''' values from 0 to 13.
    ''' </summary>
    Public WriteOnly Property Caso() As Int32
        Set(ByVal vi_Caso As Int32)
            mi_Caso = vi_Caso
        End Set
    End Property
    Public Property Bw() As Double
        Get
            Return mf_Bw
        End Get
        Set(ByVal vf_Bw As Double)
            mf_Bw = vf_Bw
        End Set
    End Property
    Public Property H() As Double
        Get
            Return mf_H
        End Get
        Set(ByVal vf_H As Double)
            mf_H = vf_H
        End Set
    End Property

    Public Property D() As Double
        Get
            Return mf_D
        End Get
        Set(ByVal vf_D As Double)
            mf_D = vf_D
        End Set
    End Property

    Public Property D1() As Double
        Get
            Return mf_D1
        End Get
        Set(ByVal vf_D1 As Double)
            mf_D1 = vf_D1
        End Set
    End Property

    Public Property D1s() As Double
        Get
            Return mf_D1s
        End Get
        Set(ByVal vf_D1s As Double)
            mf_D1s = vf_D1s
        End Set
    End Property

    ''' <summary>
    ''' Write-only flag, False until set.
    ''' </summary>
    Public WriteOnly Property DescontarHormigon() As Boolean
        Set(ByVal vb_DescontarHormigon As Boolean)
            mb_DescontarHormigon = vb_DescontarHormigon
        End Set
    End Property

    Public ReadOnly Property AreaSeccion() As Double
        Get
            Return mf_Area_Seccion
        End Get
    End Property

    Public ReadOnly Property CoeficienteFi() As Double
        Get
            Return mf_Fi
        End Get
    End Property
    Public ReadOnly Property CoeficienteFiCompresionPura() As Double
        Get
            Return mf_Fi_Compresion_Pura
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing until code inside the class assigns ms_Mensaje.
    ''' </summary>
    Public ReadOnly Property Mensaje() As String
        Get
            Return ms_Mensaje
        End Get
    End Property
    ''' <summary>
    ''' Returns Nothing until ms_MensajeError is assigned.
    ''' </summary>
    Public ReadOnly Property MensajeError() As String
        Get
            Return ms_MensajeError
        End Get
    End Property
#End Region

#Region "Materiales"
    ''' <summary>
    ''' Settable from outside, whereas fc below has a getter only.
    ''' </summary>
    Public Property fpc() As Double
        Get
            Return mf_fpc
        End Get
        Set(ByVal vf_fpc As Double)
            mf_fpc = vf_fpc
        End Set
    End Property
    ''' <summary>
    ''' Has no setter, so only code inside the class assigns mf_fc.
    ''' </summary>
    Public ReadOnly Property fc() As Double
        Get
            Return mf_fc
        End Get
    End Property
    Public Property Ec() As Double
        Get
            Return mf_Ec
        End Get
        Set(ByVal vf_Ec As Double)
            mf_Ec = vf_Ec
        End Set
    End Property
    Public ReadOnly Property FEstrellaC() As Double
        Get
            Return mf_FEstrellaC
        End Get
    End Property

    Public ReadOnly Property FEstrellaCDescontar() As Double
        Get
            Return mf_FEstrellaCDesc
        End Get
    End Property

    Public Property fy() As Double
        Get
            Return mf_fy
        End Get
        Set(ByVal vf_fy As Double)
            mf_fy = vf_fy
        End Set
    End Property

    Public ReadOnly Property Es() As Double
        Get
            Return mf_Es
        End Get
    End Property

    Public ReadOnly Property Epsilon_s_Max() As Double
        Get
            Return mf_Epsilon_s_Max
        End Get
    End Property

    ''' <summary>
    ''' Write-only. The value lands in mfTamanioAgregado, whose name has no underscore after the
    ''' prefix.
    ''' </summary>
    Public WriteOnly Property TamanioAgregado() As Double
        Set(ByVal vf_Agregado As Double)
            mfTamanioAgregado = vf_Agregado
        End Set
    End Property
#End Region

#Region "Elemento"
    ''' <summary>
    ''' Both Mux and Muy use a parameter named vf_Mu, but each one writes only its own field.
    ''' </summary>
    Public Property Mux() As Double
        Get
            Return mf_Mux
        End Get
        Set(ByVal vf_Mu As Double)
            mf_Mux = vf_Mu
        End Set
    End Property
    Public Property Muy() As Double
        Get
            Return mf_Muy
        End Get
        Set(ByVal vf_Mu As Double)
            mf_Muy = vf_Mu
        End Set
    End Property
    Public Property Nu() As Double
        Get
            Return mf_Nu
        End Get
        Set(ByVal vf_Nu As Double)
            mf_Nu = vf_Nu
        End Set
    End Property
    Public Property Pu() As Double
        Get
            Return mf_Pu
        End Get
        Set(ByVal vf_Pu As Double)
            mf_Pu = vf_Pu
        End Set
    End Property
    Public Property Mu() As Double
        Get
            Return mf_Mu
        End Get
        Set(ByVal vf_Mu As Double)
            mf_Mu = vf_Mu
        End Set
    End Property
    Public Property Vu() As Double
        Get
            Return mf_Vu
        End Get
        Set(ByVal vf_Vu As Double)
            mf_Vu = vf_Vu
        End Set
    End Property
    ''' <summary>
    ''' Write-only, as is Hf below: neither can be read back.
    ''' </summary>
    Public WriteOnly Property B() As Double
        Set(ByVal vf_B As Double)
            mf_B = vf_B
        End Set
    End Property
    Public WriteOnly Property Hf() As Double
        Set(ByVal vf_Hf As Double)
            mf_Hf = vf_Hf
        End Set
    End Property

    ''' <summary>
    ''' Stores the argument as given. A value above CON_CANTIDAD_MAXIMA_BARRAS (160) is accepted.
    ''' </summary>
    Public WriteOnly Property Barras_Cantidad() As Int32
        Set(ByVal vi_Barras_Cantidad As Int32)
            mi_Barras_Cantidad = vi_Barras_Cantidad
        End Set
    End Property
#End Region

#Region "Elementos Rectangulares"
    ''' <summary>
    ''' Returns mf_c. Because Visual Basic names are not case-sensitive, C and c are the same member
    ''' here.
    ''' </summary>
    Public ReadOnly Property C() As Double
        Get
            Return mf_c
        End Get
    End Property
    Public ReadOnly Property a() As Double
        Get
            Return mf_a
        End Get
    End Property
    Public ReadOnly Property k2() As Double
        Get
            Return mf_k2
        End Get
    End Property
    Public ReadOnly Property Alfa1() As Double
        Get
            Return mf_Alfa1
        End Get
    End Property
    Public ReadOnly Property Beta1() As Double
        Get
            Return mf_Beta1
        End Get
    End Property

    Public ReadOnly Property Epsilon_y() As Double
        Get
            Return mf_Epsilon_y
        End Get
    End Property
    Public ReadOnly Property Epsilon_s() As Double
        Get
            Return mf_Epsilon_s
        End Get
    End Property

    Public ReadOnly Property Epsilon_s1() As Double
        Get
            Return mf_Epsilon_s1
        End Get
    End Property

    Public ReadOnly Property Epsilon_c() As Double
        Get
            Return mf_Epsilon_c
        End Get
    End Property

    Public ReadOnly Property Epsilon_c1() As Double
        Get
            Return mf_Epsilon_c1
        End Get
    End Property

    ''' <summary>
    ''' Write-only, defaulting to 0.
    ''' </summary>
    Public WriteOnly Property ElongacionMinimaEt() As Double
        Set(ByVal vf_ElongacionMinimaEt As Double)
            mf_ElongacionMinimaEt = vf_ElongacionMinimaEt
        End Set
    End Property

    Public Property EstribosCerrados() As Boolean
        Get
            Return mb_EstribosCerrados
        End Get
        Set(ByVal value As Boolean)
            mb_EstribosCerrados = value
        End Set
    End Property

    ''' <summary>
    ''' Write-only, unlike EstribosCerrados just above, which is read-write.
    ''' </summary>
    Public WriteOnly Property LosaEstructural() As Boolean
        Set(ByVal vb_LosaEstructural As Boolean)
            mb_LosaEstructural = vb_LosaEstructural
        End Set
    End Property
#End Region

#Region "Elementos Por Sección"

#Region "Columnas"
    Public Property Recubrimiento() As Double
        Get
            Return mf_Recubrimiento
        End Get
        Set(ByVal vf_Recubrimiento As Double)
            mf_Recubrimiento = vf_Recubrimiento
        End Set
    End Property
    ''' <summary>
    ''' These diameter settings are write-only Int32 values. No check keeps the smaller setting at
    ''' or below the larger.
    ''' </summary>
    Public WriteOnly Property Columnas_Menor_Diametro() As Int32
        Set(ByVal vi_Columnas_Menor_Diametro As Int32)
            mi_Columnas_Menor_Diametro = vi_Columnas_Menor_Diametro
        End Set
    End Property
    Public WriteOnly Property Columnas_Mayor_Diametro() As Int32
        Set(ByVal vi_Columnas_Mayor_Diametro As Int32)
            mi_Columnas_Mayor_Diametro = vi_Columnas_Mayor_Diametro
        End Set
    End Property
    Public WriteOnly Property Columnas_Cantidad_Diametros() As Int32
        Set(ByVal vi_Cantidad_Diametros As Int32)
            mi_Cantidad_Diametros = vi_Cantidad_Diametros
        End Set
    End Property
    Public WriteOnly Property Columnas_Sep_Maxima() As Double
        Set(ByVal vf_Columnas_Sep_Maxima As Double)
            mf_Columnas_Sep_Maxima_Entre_Ejes = vf_Columnas_Sep_Maxima
        End Set
    End Property

    Public WriteOnly Property Columnas_Lado_Minimo_Barras_En_Caras() As Double
        Set(ByVal vf_Columnas_Lado_Minimo_Barras_En_Caras As Double)
            mf_Columnas_Lado_Minimo_Barras_En_Caras = vf_Columnas_Lado_Minimo_Barras_En_Caras
        End Set
    End Property
    Public WriteOnly Property Columnas_Cuadradas_Simetricas() As Boolean
        Set(ByVal vb_Columnas_Cuadradas_Simetricas As Boolean)
            mb_Columnas_Cuadradas_Simetricas = vb_Columnas_Cuadradas_Simetricas
        End Set
    End Property

    ''' <summary>
    ''' Read-write, unlike most column options in this region, which are write-only.
    ''' </summary>
    Public Property Columnas_Cuantia_Minima_Usuario() As Double
        Get
            Return mf_Columnas_Cuantia_Minima_Usuario
        End Get
        Set(ByVal vf_Cuantia As Double)
            mf_Columnas_Cuantia_Minima_Usuario = vf_Cuantia
        End Set
    End Property

    Public Property Columnas_Cuantia_Maxima_Usuario() As Double
        Get
            Return mf_Columnas_Cuantia_Maxima_Usuario
        End Get
        Set(ByVal vf_Cuantia As Double)
            mf_Columnas_Cuantia_Maxima_Usuario = vf_Cuantia
        End Set
    End Property

    Public WriteOnly Property Columnas_Circulares_Barras_Minimas() As Int32
        Set(ByVal vi_Columnas_Circulares_Barras_Minimas As Int32)
            mi_Columnas_Circulares_Barras_Minimas = vi_Columnas_Circulares_Barras_Minimas
        End Set
    End Property
    Public WriteOnly Property Columnas_Circulares_Esquema() As Int32
        Set(ByVal vi_Columnas_Circulares_Esquema As Int32)
            mi_Columnas_Circulares_Esquema = vi_Columnas_Circulares_Esquema
        End Set
    End Property

    ''' <summary>
    ''' Expects CON_COLUMNAS_RIGIDEZ_FORMULA_10_11 (0) or _10_12 (1), but stores any Int32.
    ''' </summary>
    Public WriteOnly Property Columnas_Rigidez() As Int32
        Set(ByVal vi_Columnas_Rigidez As Int32)
            mi_Columnas_Rigidez = vi_Columnas_Rigidez
        End Set
    End Property

    ' Para Columnas
    Public Property Dx() As Double
        Get
            Return mf_Dx
        End Get
        Set(ByVal vf_Dx As Double)
            mf_Dx = vf_Dx
        End Set
    End Property
    Public Property Dy() As Double
        Get
            Return mf_Dy
        End Get
        Set(ByVal vf_Dy As Double)
            mf_Dy = vf_Dy
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the stored array reference and the setter keeps the caller's array
    ''' itself. After Diametro = arr, setting arr(0) = 5 also changes Diametro(0), because both
    ''' names point to one array.
    ''' </summary>
    Public Property Diametro() As Double()
        Get
            Return mf_Diametro
        End Get
        Set(ByVal vf_Diametro() As Double)
            mf_Diametro = vf_Diametro
        End Set
    End Property
    Public Property Diametro_Real() As Double()
        Get
            Return mf_Diametro_Real
        End Get
        Set(ByVal vf_Diametro() As Double)
            mf_Diametro_Real = vf_Diametro
        End Set
    End Property

    Public Property Lado_X() As Double()
        Get
            Return mf_Lado_X
        End Get
        Set(ByVal vf_X() As Double)
            mf_Lado_X = vf_X
        End Set
    End Property
    Public Property Lado_Y() As Double()
        Get
            Return mf_Lado_Y
        End Get
        Set(ByVal vf_Y() As Double)
            mf_Lado_Y = vf_Y
        End Set
    End Property
    Public Property Lado_X_Real() As Double()
        Get
            Return mf_Lado_X_Real
        End Get
        Set(ByVal vf_X() As Double)
            mf_Lado_X_Real = vf_X
        End Set
    End Property
    Public Property Lado_Y_Real() As Double()
        Get
            Return mf_Lado_Y_Real
        End Get
        Set(ByVal vf_Y() As Double)
            mf_Lado_Y_Real = vf_Y
        End Set
    End Property

    ''' <summary>
    ''' Two-dimensional array, shared by reference in both directions just like the one-dimensional
    ''' array properties above.
    ''' </summary>
    Public Property Barra_X() As Double(,)
        Get
            Return mf_Barra_X
        End Get
        Set(ByVal vf_X(,) As Double)
            mf_Barra_X = vf_X
        End Set
    End Property
    Public Property Barra_Y() As Double(,)
        Get
            Return mf_Barra_Y
        End Get
        Set(ByVal vf_Y(,) As Double)
            mf_Barra_Y = vf_Y
        End Set
    End Property
    Public Property Barra_X_Real() As Double(,)
        Get
            Return mf_Barra_X_Real
        End Get
        Set(ByVal vf_X(,) As Double)
            mf_Barra_X_Real = vf_X
        End Set
    End Property
    Public Property Barra_Y_Real() As Double(,)
        Get
            Return mf_Barra_Y_Real
        End Get
        Set(ByVal vf_Y(,) As Double)
            mf_Barra_Y_Real = vf_Y
        End Set
    End Property
    Public Property Barra_Area() As Double(,)
        Get
            Return mf_Barra_Area
        End Get
        Set(ByVal vf_Area(,) As Double)
            mf_Barra_Area = vf_Area
        End Set
    End Property
    Public Property Seccion_Area_Barras() As Double()
        Get
            Return mf_Seccion_Area_Barras
        End Get
        Set(ByVal vf_Area() As Double)
            mf_Seccion_Area_Barras = vf_Area
        End Set
    End Property

    Public Property Seccion_Cuantia() As Double()
        Get
            Return mf_Seccion_Cuantia
        End Get
        Set(ByVal vf_Cuantia() As Double)
            mf_Seccion_Cuantia = vf_Cuantia
        End Set
    End Property
    Public Property Barras_Cantidad_Total() As Int32()
        Get
            Return mi_Barras_Cantidad_Total
        End Get
        Set(ByVal vi_Cantidad() As Int32)
            mi_Barras_Cantidad_Total = vi_Cantidad
        End Set
    End Property

    Public Property Recubrimiento_Mecanico() As Double()
        Get
            Return mf_Recubrimiento_Mecanico
        End Get
        Set(ByVal vf_Recubrimiento() As Double)
            mf_Recubrimiento_Mecanico = vf_Recubrimiento
        End Set
    End Property
    ''' <summary>
    ''' The three bar-index properties are read-write, while the neutral-axis and edge values next
    ''' to them have getters only.
    ''' </summary>
    Public Property Barra_Menos_Traccionada() As Int32
        Get
            Return mi_Barra_Menos_Traccionada
        End Get
        Set(ByVal vi_Barra_Menos_Traccionada As Int32)
            mi_Barra_Menos_Traccionada = vi_Barra_Menos_Traccionada
        End Set
    End Property
    Public Property Barra_Mas_Traccionada() As Int32
        Get
            Return mi_Barra_Mas_Traccionada
        End Get
        Set(ByVal vi_Barra_Mas_Traccionada As Int32)
            mi_Barra_Mas_Traccionada = vi_Barra_Mas_Traccionada
        End Set
    End Property
    Public Property Barra_Mas_Traccionada_Real() As Int32
        Get
            Return mi_Barra_Mas_Traccionada_Real
        End Get
        Set(ByVal vi_Barra_Mas_Traccionada As Int32)
            mi_Barra_Mas_Traccionada_Real = vi_Barra_Mas_Traccionada
        End Set
    End Property

    Public Property Barras_Epsilon() As Double()
        Get
            Return mf_Barras_Epsilon
        End Get
        Set(ByVal vf_Epsilon() As Double)
            mf_Barras_Epsilon = vf_Epsilon
        End Set
    End Property
    Public Property Barras_Sigma() As Double()
        Get
            Return mf_Barras_Sigma
        End Get
        Set(ByVal vf_Sigma() As Double)
            mf_Barras_Sigma = vf_Sigma
        End Set
    End Property
    Public Property Barras_Pn() As Double()
        Get
            Return mf_Barras_Pn
        End Get
        Set(ByVal vf_Pn() As Double)
            mf_Barras_Pn = vf_Pn
        End Set
    End Property
    Public Property Barras_MnX() As Double()
        Get
            Return mf_Barras_MnX
        End Get
        Set(ByVal vf_MnX() As Double)
            mf_Barras_MnX = vf_MnX
        End Set
    End Property
    Public Property Barras_MnY() As Double()
        Get
            Return mf_Barras_MnY
        End Get
        Set(ByVal vf_MnY() As Double)
            mf_Barras_MnY = vf_MnY
        End Set
    End Property

    ''' <summary>
    ''' ReadOnly prevents replacing the array, but Barras_Cantidad_X(0) = 3 still changes the
    ''' instance's array through the returned reference.
    ''' </summary>
    Public ReadOnly Property Barras_Cantidad_X() As Int32()
        Get
            Return mi_Barras_Cantidad_X
        End Get
    End Property
    Public ReadOnly Property Barras_Cantidad_Y() As Int32()
        Get
            Return mi_Barras_Cantidad_Y
        End Get
    End Property
    Public ReadOnly Property Barras_Diametro_Esquina() As Int32()
        Get
            Return mi_Barras_Diametro_Esquina
        End Get
    End Property
    Public ReadOnly Property Barras_Diametro_X() As Int32()
        Get
            Return mi_Barras_Diametro_X
        End Get
    End Property
    Public ReadOnly Property Barras_Diametro_Y() As Int32()
        Get
            Return mi_Barras_Diametro_Y
        End Get
    End Property

    Public ReadOnly Property Barras_Diametro_Esquina_Rango() As Int32()
        Get
            Return mi_Barras_Diametro_Esquina_Rango
        End Get
    End Property

    ''' <summary>
    ''' Read-only two-dimensional Int32 array. Elements can still be changed through the reference
    ''' this returns.
    ''' </summary>
    Public ReadOnly Property Barras_Cantidad_Lado_X_Minimo() As Int32(,)
        Get
            Return mi_Barras_Cantidad_Lado_X_Minimo
        End Get
    End Property
    Public ReadOnly Property Barras_Cantidad_Lado_X_Maximo() As Int32(,)
        Get
            Return mi_Barras_Cantidad_Lado_X_Maximo
        End Get
    End Property
    Public ReadOnly Property Barras_Cantidad_Lado_Y_Minimo() As Int32(,)
        Get
            Return mi_Barras_Cantidad_Lado_Y_Minimo
        End Get
    End Property
    Public ReadOnly Property Barras_Cantidad_Lado_Y_Maximo() As Int32(,)
        Get
            Return mi_Barras_Cantidad_Lado_Y_Maximo
        End Get
    End Property

    Public ReadOnly Property Barras_IX() As Double()
        Get
            Return mf_Barras_IX
        End Get
    End Property
    Public ReadOnly Property Barras_IY() As Double()
        Get
            Return mf_Barras_IY
        End Get
    End Property
    Public ReadOnly Property Estribos_Diametro() As Double()
        Get
            Return mf_Estribos_Diametro
        End Get
    End Property

    Public ReadOnly Property Estribos_Separacion() As Double()
        Get
            Return mf_Estribos_Separacion
        End Get
    End Property

    ''' <summary>
    ''' Has a getter only, so it cannot be set from outside the class.
    ''' </summary>
    Public ReadOnly Property Cantidad_Armaduras() As Int32
        Get
            Return mi_Cantidad_Armaduras
        End Get
    End Property

    ''' <summary>
    ''' Stores any Int32, including values at or above Cantidad_Armaduras or below 0.
    ''' </summary>
    Public Property Armadura_Actual() As Int32
        Get
            Return mi_Armadura_Actual
        End Get
        Set(ByVal vi_Actual As Int32)
            mi_Armadura_Actual = vi_Actual
        End Set
    End Property

    Public ReadOnly Property CoeficReduccionCompresionPura() As Double
        Get
            Return mf_CoeficReduccionCompresionPura
        End Get
    End Property
    Public ReadOnly Property CoeficienteSeguridad() As Double
        Get
            Return mf_CoeficienteSeguridad
        End Get
    End Property

    Public ReadOnly Property EjeNeutroOrdenada() As Double
        Get
            Return mf_Eje_Neutro_Ordenada
        End Get
    End Property
    Public ReadOnly Property EjeNeutroAngulo() As Double
        Get
            Return mf_Eje_Neutro_Angulo
        End Get
    End Property
    Public ReadOnly Property BordeMasComprimidoX() As Double
        Get
            Return mf_Borde_Mas_Comprimido_X
        End Get
    End Property
    Public ReadOnly Property BordeMasComprimidoY() As Double
        Get
            Return mf_Borde_Mas_Comprimido_Y
        End Get
    End Property
    Public ReadOnly Property BordeMenosComprimidoX() As Double
        Get
            Return mf_Borde_Menos_Comprimido_X
        End Get
    End Property
    Public ReadOnly Property BordeMenosComprimidoY() As Double
        Get
            Return mf_Borde_Menos_Comprimido_Y
        End Get
    End Property
    Public ReadOnly Property Distancia_Barra_Mas_Traccionada_Y() As Double
        Get
            Return mf_Distancia_Barra_Mas_Traccionada_Y
        End Get
    End Property
    Public ReadOnly Property Altura_Util() As Double
        Get
            Return mf_Altura_Util
        End Get
    End Property

    ''' <summary>
    ''' Independent read-write flags for each direction, False by default.
    ''' </summary>
    Public Property VerificarPandeoX() As Boolean
        Get
            Return mb_VerificarPandeoX
        End Get
        Set(ByVal vb_Pandeo As Boolean)
            mb_VerificarPandeoX = vb_Pandeo
        End Set
    End Property

    Public Property VerificarPandeoY() As Boolean
        Get
            Return mb_VerificarPandeoY
        End Get
        Set(ByVal vb_Pandeo As Boolean)
            mb_VerificarPandeoY = vb_Pandeo
        End Set
    End Property

    Public Property MuxTop() As Double
        Get
            Return mf_MuxTop
        End Get
        Set(ByVal vf_MuxTop As Double)
            mf_MuxTop = vf_MuxTop
        End Set
    End Property

    Public Property MuxBottom() As Double
        Get
            Return mf_MuxBottom
        End Get
        Set(ByVal vf_MuxBottom As Double)
            mf_MuxBottom = vf_MuxBottom
        End Set
    End Property

    Public Property MuyTop() As Double
        Get
            Return mf_MuyTop
        End Get
        Set(ByVal vf_MuyTop As Double)
            mf_MuyTop = vf_MuyTop
        End Set
    End Property

    Public Property MuyBottom() As Double
        Get
            Return mf_MuyBottom
        End Get
        Set(ByVal vf_MuyBottom As Double)
            mf_MuyBottom = vf_MuyBottom
        End Set
    End Property

    Public Property BetaD() As Double
        Get
            Return mf_BetaD
        End Get
        Set(ByVal vf_BetaD As Double)
            mf_BetaD = vf_BetaD
        End Set
    End Property

    Public Property SwayX() As Boolean
        Get
            Return mb_SwayX
        End Get
        Set(ByVal value As Boolean)
            mb_SwayX = value
        End Set
    End Property

    Public Property SwayY() As Boolean
        Get
            Return mb_SwayY
        End Get
        Set(ByVal value As Boolean)
            mb_SwayY = value
        End Set
    End Property

    Public Property Kxns() As Double
        Get
            Return mf_Kxns
        End Get
        Set(ByVal vf_Kxns As Double)
            mf_Kxns = vf_Kxns
        End Set
    End Property

    Public Property Kxs() As Double
        Get
            Return mf_Kxs
        End Get
        Set(ByVal vf_Kxs As Double)
            mf_Kxs = vf_Kxs
        End Set
    End Property

    Public Property Kyns() As Double
        Get
            Return mf_Kyns
        End Get
        Set(ByVal vf_Kyns As Double)
            mf_Kyns = vf_Kyns
        End Set
    End Property

    Public Property Kys() As Double
        Get
            Return mf_Kys
        End Get
        Set(ByVal vf_Kys As Double)
            mf_Kys = vf_Kys
        End Set
    End Property

    Public Property Lux() As Double
        Get
            Return mf_Lux
        End Get
        Set(ByVal vf_Lux As Double)
            mf_Lux = vf_Lux
        End Set
    End Property

    Public Property Luy() As Double
        Get
            Return mf_Luy
        End Get
        Set(ByVal vf_Luy As Double)
            mf_Luy = vf_Luy
        End Set
    End Property

    Public Property LambdaX() As Double
        Get
            Return mf_LambdaX
        End Get
        Set(ByVal vf_LambdaX As Double)
            mf_LambdaX = vf_LambdaX
        End Set
    End Property

    Public Property LambdaY() As Double
        Get
            Return mf_LambdaY
        End Get
        Set(ByVal vf_LambdaY As Double)
            mf_LambdaY = vf_LambdaY
        End Set
    End Property

    Public ReadOnly Property LambdaLimiteX() As Double
        Get
            Return mf_LambdaLimiteX
        End Get
    End Property

    Public ReadOnly Property LambdaLimiteY() As Double
        Get
            Return mf_LambdaLimiteY
        End Get
    End Property

    Public ReadOnly Property Mminx() As Double
        Get
            Return mf_Mminx
        End Get
    End Property

    Public ReadOnly Property Mminy() As Double
        Get
            Return mf_Mminy
        End Get
    End Property

    ''' <summary>
    ''' Caller input kept in mf_CmxInput. The read-only Cmx reads a separate field, so setting
    ''' CmxInput does not change what Cmx returns.
    ''' </summary>
    Public Property CmxInput() As Double
        Get
            Return mf_CmxInput
        End Get
        Set(ByVal vf_Cmx As Double)
            mf_CmxInput = vf_Cmx
        End Set
    End Property

    Public Property CmyInput() As Double
        Get
            Return mf_CmyInput
        End Get
        Set(ByVal vf_Cmy As Double)
            mf_CmyInput = vf_Cmy
        End Set
    End Property

    ''' <summary>
    ''' Has a getter only. It returns mf_Cmx, which is a separate field from mf_CmxInput.
    ''' </summary>
    Public ReadOnly Property Cmx() As Double
        Get
            Return mf_Cmx
        End Get
    End Property

    Public ReadOnly Property Cmy() As Double
        Get
            Return mf_Cmy
        End Get
    End Property


    Public ReadOnly Property EIx() As Double
        Get
            Return mf_EIx
        End Get
    End Property

    Public ReadOnly Property EIy() As Double
        Get
            Return mf_EIy
        End Get
    End Property

    Public ReadOnly Property Pcx() As Double
        Get
            Return mf_Pcx
        End Get
    End Property

    Public ReadOnly Property Pcy() As Double
        Get
            Return mf_Pcy
        End Get
    End Property

    Public ReadOnly Property Delta_nsx() As Double
        Get
            Return mf_Delta_nsx
        End Get
    End Property


    Public ReadOnly Property Delta_nsy() As Double
        Get
            Return mf_Delta_nsy
        End Get
    End Property

    Public ReadOnly Property Mcx() As Double
        Get
            Return mf_Mcx
        End Get
    End Property

    Public ReadOnly Property Mcy() As Double
        Get
            Return mf_Mcy
        End Get
    End Property

    ''' <summary>
    ''' Returns False until code inside the class sets mb_ConvergenciaOK.
    ''' </summary>
    Public ReadOnly Property ConvergenciaOK() As Boolean
        Get
            Return mb_ConvergenciaOK
        End Get
    End Property
#End Region

#End Region

    ''' <summary>
    ''' Returns a member-by-member copy of the object.
    ''' </summary>
    Public Function ShallowCopy() As DimCirsoc201_2005
        ' MemberwiseClone copies each field's value. Doubles, Booleans and Strings end up
        ' independent, but array fields copy only the reference, so both objects share one array.
        ' For example, after b = a.ShallowCopy(), setting b.Diametro(0) = 20 also changes
        ' a.Diametro(0). Assigning a new array through b.Diametro = x gives b its own array and
        ' leaves a unchanged.
        Return DirectCast(MemberwiseClone(), DimCirsoc201_2005)
    End Function

End Class
