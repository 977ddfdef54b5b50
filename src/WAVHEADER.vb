''' <summary>
''' The Byte() fields are references that stay Nothing until assigned, so set each tag before
''' writing.
''' </summary>
Public Structure WAVHEADER
    Public riff As Byte()            ' = new byte[]{'R', 'I', 'F', 'F'};   
    Public fSize As Integer          ' 36+dataSize;   
    Public wave As Byte()            ' = new byte[]{'W', 'A', 'V', 'E'};   
    Public fmt As Byte()             ' = new byte[]{'f', 'm', 't', ' '};   
    Public chunksize As Integer      ' 0x10;   
    Public fmtID As Short            ' 0x0001;   
    Public chnum As Short            ' 0x0001;   
    Public smprate As Integer        ' smprate;   
    ''' <summary>
    ''' datrate is smprate times blksize: 16-bit mono at 1000 Hz gives 2000.
    ''' </summary>
    Public datrate As Integer        ' smprate;   
    Public blksize As Short          ' 0x0002;   
    Public bitsmp As Short           ' 0x0010;   
    Public datachunk As Byte()       ' = new byte[]{'d', 'a', 't', 'a'};   
    Public datsize As Integer        ' datsize;   
End Structure
