''' <summary>
''' Declares public byte-array fields at module level, with one copy each for the whole program,
''' readable and assignable by name across the project. None is sized or filled here, so each starts
''' as Nothing.
''' </summary>
Public Module DxWnd
    Public dxwnd_exe() As Byte
    Public SDL2_DLL() As Byte
    Public dxwnd_traceall_dll() As Byte
    Public dxwnd_dll() As Byte
    Public libvorbis_dll() As Byte
    Public dxwnd_stream_dll() As Byte
    Public SDL_dll() As Byte
    Public dxhqx_dll() As Byte
    Public dxwplay_dll() As Byte
    Public Disasm_dll() As Byte
    Public scale2k_dll() As Byte
    Public scale2x_dll() As Byte
    Public vcomp90_dll() As Byte
    Public wing32_dll() As Byte
    Public libvorbisfile_dll() As Byte
    Public libogg_dll() As Byte
    Public filter_dll() As Byte
    Public tweaks_ini() As Byte
    Public d3d8_dll() As Byte
    Public d3d9_dll() As Byte
    Public ddraw_dll() As Byte
    Public dinput_dll() As Byte
    ''' <summary>
    ''' wing32p_dll is a separate field from wing32_dll, and assigning one does not affect the
    ''' other.
    ''' </summary>
    Public wing32p_dll() As Byte
End Module
