' Declares keypad button flags, one bit per key, so that several keys combine into one value, and
' the keypad's editing states.
Imports System.Runtime.Serialization.Formatters

Namespace Finestre
    <Flags()>
    Friend Enum KeyPadButtons
        None = 0
        One = 1
        Two = 2
        Three = 4
        Four = 8
        Five = 16
        Six = 32
        Seven = 64
        Eight = 128
        Nine = 256
        Zero = 512
        Point = 1024
        ChangeSign = 2048
        Clear = 4096
        Backspace = 8192

        ''' <summary>
        ''' Digit ORs the ten digit bits, 1 through 512, giving 1023, so it covers every digit key.
        ''' </summary>
        Digit = One Or Two Or Three Or Four Or Five Or Six Or Seven Or Eight Or Nine Or Zero
    End Enum

    Friend Enum KeyPadState
        Init
        EditN1

        Err
    End Enum
End Namespace
