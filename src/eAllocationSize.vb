''' <summary>
''' Allocation unit sizes in bytes that format takes after /A:.
''' </summary>
Public Enum eAllocationSize
    Size512 = 512
    Size1024 = 1024
    Size2048 = 2048
    Size4096 = 4096
    Size8192 = 8192
    Size16K = 16384
    Size32K = 32768
    Size64K = 65536
End Enum
