/*
 * Binds static C# methods to exported functions of the native library named by card_dllname. Each
 * method returns a short from the native call. Values come back to the caller either through that
 * return value or through ref parameters the native code writes into. get_Switch_CardNo maps a
 * CardNo to a CardSwitchId, and the other methods take a SwitchCardNo.
 */
using System;
using System.Runtime.InteropServices;

public class CPCI_M114GL_ENG
{
	/// <summary>
	/// The runtime loads this file on the first call to any method below; if it cannot be found,
	/// that call throws DllNotFoundException.
	/// </summary>
	const string card_dllname = "PCI_M114GLC_X64.dll";

	/// <summary>
	/// EntryPoint holds the exported symbol name, with its leading underscore, so the CS_ prefix
	/// exists only on the managed side.
	/// </summary>
	[DllImport(card_dllname, EntryPoint = "_M114GL_get_Switch_CardNo")]
	public static extern short CS_M114GL_get_Switch_CardNo(ushort CardNo, ref ushort CardSwitchId);							
	[DllImport(card_dllname, EntryPoint = "_M114GL_read_mem")]
	public static extern short CS_M114GL_read_mem(ushort SwitchCardNo, ushort offset, ref ushort GetValue, ushort memspace);		
	[DllImport(card_dllname, EntryPoint = "_M114GL_write_mem")]
	public static extern short CS_M114GL_write_mem(ushort SwitchCardNo, ushort offset, ushort Value, ushort memspace);				
	[DllImport(card_dllname, EntryPoint = "_M114GL_start_tr_line2_conti")]
	public static extern short CS_M114GL_start_tr_line2_conti(ushort SwitchCardNo, ref ushort AxisArray, double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec);	
	[DllImport(card_dllname, EntryPoint = "_M114GL_start_ta_line2_conti")]
	public static extern short CS_M114GL_start_ta_line2_conti(ushort SwitchCardNo, ref ushort AxisArray, double PosX, double PosY, double StrVel, double MaxVel, double Tacc, double Tdec);
	[DllImport(card_dllname, EntryPoint = "_M114GL_EnableInt")]
	public static extern short CS_M114GL_EnableInt(ushort SwitchCardNo, ref IntPtr hEvt);
	[DllImport(card_dllname, EntryPoint = "_M114GL_DisableInt")]
	public static extern short CS_M114GL_DisableInt(ushort SwitchCardNo);
	[DllImport(card_dllname, EntryPoint = "_M114GL_lio_read")]
	public static extern short CS_M114GL_lio_read(ushort SwitchCardNo, ref ushort data);
	[DllImport(card_dllname, EntryPoint = "_M114GL_set_lio_read_int_mask")]
	public static extern short CS_M114GL_set_lio_read_int_mask(ushort SwitchCardNo, ushort data);
	[DllImport(card_dllname, EntryPoint = "_M114GL_lio_write")]
	public static extern short CS_M114GL_lio_write(ushort SwitchCardNo, ushort data);
	[DllImport(card_dllname, EntryPoint = "_M114GL_lio_read_output")]
	public static extern short CS_M114GL_lio_read_output(ushort SwitchCardNo, ref ushort data);
	[DllImport(card_dllname, EntryPoint = "_M114GL_set_ring_config")]
	public static extern short CS_M114GL_set_ring_config(ushort SwitchCardNo, ushort commSpd);
	[DllImport(card_dllname, EntryPoint = "_M114GL_read_int_status")]
	public static extern short CS_M114GL_read_int_status(ushort SwitchCardNo);
	[DllImport(card_dllname, EntryPoint = "_M114GL_Int_mask")]
	public static extern short CS_M114GL_Int_mask(ushort SwitchCardNo);

}
