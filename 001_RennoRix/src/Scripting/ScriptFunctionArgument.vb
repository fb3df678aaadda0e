' Describes one argument a script function accepts: its name, the kind of value it must hold, and
' whether it may be left out. ArgumentValueType lists those kinds, ranging from integer ranges and
' strings naming files, folders or fonts to drawing options such as colours, rotation and
' alignment. ScriptFunctionArgumentCollection is an ordered list of these descriptions, reached
' through ScriptFunction.FunctionArguments. The enum only labels the expected kind; no value is
' checked in this code.
Imports System.Collections.ObjectModel

Namespace Scripting

    ''' <summary>
    ''' A function argument and its valid types
    ''' </summary>
    Friend Class ScriptFunctionArgument


#Region "Enums"
        ''' <summary>
        ''' The valid types of argument values
        ''' </summary>
        Public Enum ArgumentValueType
            ''' <summary>
            ''' Members take implicit values from 0 in declaration order, so inserting a member in
            ''' the middle renumbers every later one for anything that stores these numbers.
            ''' </summary>
            IntegerValueGreaterEqualZero
            IntegerValueGreaterEqualOne
            IntegerValuePercentage
            StringValue
            StringValueFileNameExisting
            StringValueFolderName
            StringValueSubFolderName
            StringValueFontName
            ImageFormatValue
            BooleanValue
            FlipMethodValue
            RotateMethodValue
            ResolutionMeasurementValue
            FontStyleValue
            ArgbColorValue
            UserFontNameValue
            UserFillNameValue
            UserFontNameName
            UserFillNameName
            OrientationValue
            PositionValue
            InterpolationModeValue
            SmoothingModeValue
            TextRenderingModeValue
            OverlayTransparencyMethod
            IntegerValueAny
            AlignmentValue
        End Enum
#End Region

#Region "Fields"

        Private _argumentName As String = ""

        ''' <summary>
        ''' The accepted value for this argument
        ''' </summary>
        Private _argumentType As ArgumentValueType

        ''' <summary>
        ''' Whether the argument can be omitted
        ''' </summary>
        Private _argumentOptional As Boolean = False
#End Region

#Region "Local Fields"

#End Region

#Region "Properties"
        ''' <summary>
        ''' The name of the argument
        ''' </summary>
        Public Property ArgumentName() As String
            Get
                Return Me._argumentName
            End Get
            Set(ByVal Value As String)
                Me._argumentName = Value
            End Set
        End Property

        ''' <summary>
        ''' The type of argument
        ''' </summary>
        Public Property ArgumentType() As ArgumentValueType
            Get
                Return Me._argumentType
            End Get
            Set(ByVal Value As ArgumentValueType)
                Me._argumentType = Value
            End Set
        End Property

        ''' <summary>
        ''' Whether the argument is optional
        ''' </summary>
        Public Property ArgumentOptional() As Boolean
            Get
                Return Me._argumentOptional
            End Get
            Set(ByVal Value As Boolean)
                Me._argumentOptional = Value
            End Set
        End Property
#End Region

#Region "Constructors"
        ''' <summary>
        ''' Leaves the name empty, ArgumentOptional False and ArgumentType at the enum member with
        ''' value 0, IntegerValueGreaterEqualZero, until the properties are set.
        ''' </summary>
        Public Sub New()

        End Sub

        Public Sub New(ByVal argumentName As String, _
                       ByVal argumentType As ArgumentValueType, _
                       Optional ByVal argumentOptional As Boolean = False)
            Me._argumentName = argumentName
            Me._argumentType = argumentType
            Me._argumentOptional = argumentOptional
        End Sub
#End Region


    End Class

    ''' <summary>
    ''' A collection of script function arguments
    ''' </summary>
    Friend Class ScriptFunctionArgumentCollection
        Inherits Collection(Of ScriptFunctionArgument)

        ''' <summary>
        ''' Inherits Collection(Of T), so arguments keep insertion order, may repeat or be Nothing,
        ''' and are indexed from 0.
        ''' </summary>
        Public Sub New()

        End Sub


    End Class
End Namespace
