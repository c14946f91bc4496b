using System;
using System.Runtime.InteropServices;

/// <summary>
/// Static Platform Invoke wrappers for the card's protection functions. Each Byte[] reaches the
/// driver as a pointer to its first element, with no length, so the caller must allocate at least
/// the documented size: 56, 40, 32 or 4 bytes. A shorter array lets the driver write past its end.
/// A byte array is pinned during the call, so bytes the driver writes are in the caller's array
/// afterwards. Non-zero return codes raise no exception, so every result must be checked. The 256
/// retained pages of 32 bytes hold 8192 bytes in all.
/// </summary>
public class CPCI_M114GL_SECURITY
{
    /// <summary>
    /// The DLL is located by the normal search path on the first call, not when the class loads, so
    /// a missing file surfaces there as DllNotFoundException. A 64-bit native library can only load
    /// into a 64-bit process. Each EntryPoint must match its export name exactly, or the call
    /// throws EntryPointNotFoundException.
    /// </summary>
    private const string card_dllname = "PCI_M114GLC_X64.dll";
    /// <summary>
    ///   Read series number of card.
    ///   Series number is in card hardware, it can't be modified.
    /// </summary>
    /// <param name="CardNo">Card number</param> 
    /// <param name="NumArray">Card series number; Byte array length=56</param> 
    /// <returns>0 is no error. Non-0 is error; Please see function return code define</returns> 
    [DllImport(card_dllname, EntryPoint = "_M114GL_get_card_series_number")]
    public static extern Int16 CS_M114GL_get_card_series_number(UInt16 CardNo, Byte[] NumArray);

    /// <summary>
    ///   Read product key of card.
    ///   Don't modify product key of card. Or card can't normally work.
    /// </summary>
    /// <param name="CardNo">Card number</param> 
    /// <param name="KeyNumArray">Card product key; Byte array length=40</param> 
    /// <returns>0 is no error. Non-0 is error; Please see function return code define</returns> 
    [DllImport(card_dllname, EntryPoint = "_M114GL_get_card_product_key")]
    public static extern Int16 CS_M114GL_get_card_product_key(UInt16 CardNo, Byte[] KeyNumArray);

    /// <summary>
    ///   Set product key of card.
    ///   Don't set product key of card. Or card can't normally work.
    /// </summary>
    /// <param name="CardNo">Card number</param> 
    /// <param name="KeyNumArray">Card product key; Byte array length=40</param> 
    /// <returns>0 is no error. Non-0 is error; Please see function return code define</returns> 
    [DllImport(card_dllname, EntryPoint = "_M114GL_set_card_product_key")]
    public static extern Int16 CS_M114GL_set_card_product_key(UInt16 CardNo, Byte[] KeyNumArray);

    /// <summary> 
    ///   Read retain data of card.
    ///   There are 256 pages, per page has 32 bytes.
    /// </summary>
    /// <param name="CardNo">Card number</param> 
    /// <param name="PageNo">Page number</param> 
    /// <param name="DataArray">Retain data; Byte array length=32</param> 
    /// <returns>0 is no error. Non-0 is error; Please see function return code define</returns> 
    [DllImport(card_dllname, EntryPoint = "_M114GL_get_retain_data")]
    public static extern Int16 CS_M114GL_get_retain_data(UInt16 CardNo, UInt16 PageNo, Byte[] DataArray);

    /// <summary> 
    ///   Set retain data of card.
    ///   There are 256 pages, per page has 32 bytes.
    /// </summary>
    /// <param name="CardNo">Card number</param> 
    /// <param name="PageNo">Page number</param> 
    /// <param name="DataArray">Retain data; Byte array length=32</param> 
    /// <returns>0 is no error. Non-0 is error; Please see function return code define</returns> 
    [DllImport(card_dllname, EntryPoint = "_M114GL_set_retain_data")]
    public static extern Int16 CS_M114GL_set_retain_data(UInt16 CardNo, UInt16 PageNo, Byte[] DataArray);

    /// <summary> 
    ///   Read key password of card.
    ///   There are 4 bytes.
    /// </summary>
    /// <param name="CardNo">Card number</param> 
    /// <param name="PasswordArray">Key password of card; Byte array length=4</param> 
    /// <returns>0 is no error. Non-0 is error; Please see function return code define</returns> 
    [DllImport(card_dllname, EntryPoint = "_M114GL_get_key_password")]
    public static extern Int16 CS_M114GL_get_key_password(UInt16 CardNo, Byte[] PasswordArray);

    /// <summary> 
    ///   Set key password of card.
    ///   There are 4 bytes.
    /// </summary>
    /// <param name="CardNo">Card number</param> 
    /// <param name="PasswordArray">Key password of card; Byte array length=4</param> 
    /// <returns>0 is no error. Non-0 is error; Please see function return code define</returns> 
    [DllImport(card_dllname, EntryPoint = "_M114GL_set_key_password")]
    public static extern Int16 CS_M114GL_set_key_password(UInt16 CardNo, Byte[] PasswordArray);
}
