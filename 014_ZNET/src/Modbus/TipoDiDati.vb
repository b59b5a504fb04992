' Data type codes with explicit values 0 to 7, one per kind of value.
Namespace Modbus

    Public Enum TipoDiDati
        eDIGIT = 0
        eINT = 1
        eUINT = 2
        eLONG = 3
        eSINGLE = 4
        eDOUBLE = 5
        eSTRING = 6
        eBYTE = 7
    End Enum
End Namespace
