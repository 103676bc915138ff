/*
 * Wraps the OmniRig COM engine so the program can read and set a radio's frequency and mode.
 * StartOmniRig creates the engine once, checks its interface version, then calls SelectRig.
 * SelectRig picks Rig1 or Rig2 and reports through ShowRigStatus and ShowRigParams. Results go
 * into shared Module1 fields: omnirigstatus, omnirigstatusOK, omnifreq and omnirigmode. SetFreq
 * acts only after the status check has set omnirigstatusOK, while the other rig calls assume
 * SelectRig has already assigned Rig.
 */
using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using OmniRig;

namespace PCComm
{

	public class Omni_Rig
	{

		[AccessedThroughProperty("OmniRigEngine")]
		private OmniRigX _OmniRigEngine;

		private OmniRigX OmniRigEngine
		{
			[DebuggerNonUserCode]
			get { return _OmniRigEngine; }
		}

		private RigX Rig;
		private int OurRigNo;

		const int PM_UNKNOWN = 0x1;
		const int PM_FREQ = 0x2;
		const int PM_FREQA = 0x4;
		const int PM_FREQB = 0x8;
		const int PM_PITCH = 0x10;
		const int PM_RITOFFSET = 0x20;
		const int PM_RIT0 = 0x40;
		const int PM_VFOAA = 0x80;
		const int PM_VFOAB = 0x100;
		const int PM_VFOBA = 0x200;
		const int PM_VFOBB = 0x400;
		const int PM_VFOA = 0x800;
		const int PM_VFOB = 0x1000;
		const int PM_VFOEQUAL = 0x2000;
		const int PM_VFOSWAP = 0x4000;
		const int PM_SPLITON = 0x8000;
		const int PM_SPLITOFF = 0x10000;
		const int PM_RITON = 0x20000;
		const int PM_RITOFF = 0x40000;
		const int PM_XITON = 0x80000;
		const int PM_XITOFF = 0x100000;
		const int PM_RX = 0x200000;
		const int PM_TX = 0x400000;
		const int PM_CW_U = 0x800000;
		const int PM_CW_L = 0x1000000;
		const int PM_SSB_U = 0x2000000;
		const int PM_SSB_L = 0x4000000;
		const int PM_DIG_U = 0x8000000;
		const int PM_DIG_L = 0x10000000;
		const int PM_AM = 0x20000000;
		const int PM_FM = 0x40000000;

		// Rig status
		const int ST_NOTCONFIGURED = 0;
		const int ST_DISABLED = 1;
		const int ST_PORTBUSY = 2;
		const int ST_NOTRESPONDING = 3;
		const int ST_ONLINE = 4;

		public delegate void ShowRigParamsDelegate();

		public delegate void ShowRigStatusDelegate();

		public void OmniRigEngine_StatusChange(long RigNumber)
		{
			
		}

		public void OmniRigEngine_ParamsChange(long RigNumber, long Params)
		{
			
		}

		/// <summary>
		/// Resets the shared status to off first, so a null Rig leaves omnirigstatusOK false; the
		/// flag turns true only when StatusStr equals "On-line" exactly, and any other status text
		/// shows a message box.
		/// </summary>
		private void ShowRigStatus()
		{
			Module1.omnirigstatus = "Rig is OFF";
			Module1.omnirigstatusOK = false;
			if (Rig == null)
				return;
			Module1.omnirigstatus = Rig.StatusStr;
			if (Module1.omnirigstatus == "On-line")
				Module1.omnirigstatusOK = true;
			else
			{
				Interaction.MsgBox("Rig Status not passed.", MsgBoxStyle.OkOnly, null);
			}

		}

		/// <summary>
		/// Runs after ShowRigStatus in SelectRig, so a null Rig here clears the OK flag again; a
		/// non-null Rig leaves the flag as status set it.
		/// </summary>
		private void ShowRigParams()
		{
			Interaction.MsgBox("Rig Parameters", MsgBoxStyle.OkOnly, null);
			if (Rig == null)
			{
				Interaction.MsgBox("not passed.", MsgBoxStyle.OkOnly);
				Module1.omnirigstatusOK = false;
			}
			else
				Interaction.MsgBox("passed", MsgBoxStyle.OkOnly, null);
		}

		public void StartOmniRig()
		{
			// Calling again while an engine exists does nothing; StopOmniRig must clear it before
			// a restart.
			if (OmniRigEngine != null) return;
			// A failed COM creation is swallowed and leaves the engine null, which the version
			// check below then reports.
			try
			{
				_OmniRigEngine = (OmniRigX) Interaction.CreateObject("OmniRig.OmniRigX");
			}
			catch (Exception)
			{
			}

			// Only interface versions from 0x101 to 0x299 inclusive are accepted; otherwise the
			// engine is dropped so later calls return early.
			if (OmniRigEngine != null && OmniRigEngine.InterfaceVersion >= 0x101 && OmniRigEngine.InterfaceVersion <= 0x299)
			{
				SelectRig(Module1.OmnirigRig);
			}
			else
			{
				_OmniRigEngine = null;
				Interaction.MsgBox("OmniRig Is Not installed Or has a wrong version number", MsgBoxStyle.OkOnly,
					null);
			}
		}

		/// <summary>
		/// Clearing the OK flag makes SetFreq return early until StartOmniRig runs again.
		/// </summary>
		public void StopOmniRig()
		{
			Rig = null;
			_OmniRigEngine = null;
			Module1.omnirigstatus = "Off Line";
			Module1.omnirigstatusOK = false;
		}

		public void SelectRig(int NewRigNo)
		{
			if (OmniRigEngine == null) return;
			OurRigNo = NewRigNo;
			// Numbers other than 1 or 2 store OurRigNo but keep the previously selected Rig, which
			// may still be null.
			switch (NewRigNo)
			{
				case 1:
					Rig = OmniRigEngine.Rig1;
					break;
				case 2:
					Rig = OmniRigEngine.Rig2;
					break;
			}

			ShowRigStatus();
			ShowRigParams();
		}

		public void OmnirigOpenDialog()
		{
			if (OmniRigEngine == null)
				return;
			OmniRigEngine.DialogVisible = true;
		}

		public void getrigfreq()
		{
			// Needs a selected Rig; the frequency is stored as text.
			Module1.omnifreq = Conversions.ToString(Rig.Freq);
		}

		public void SetFreq(object ifreq)
		{
			int r;
			// Skips the write unless ShowRigStatus last saw the rig on-line.
			if (Module1.omnirigstatusOK == false) return;
			r = Conversions.ToInteger(ifreq);
			r = (int)System.Math.Round(r / 1000.0 * 1000.0);
			Rig.SetSimplexMode(r);
		}

		public void ReadOmnirigMode()
		{
			Module1.omnirigmode = "-";
			string s;
			// Matches the enum name of Rig.Mode; both CW sidebands become "CW", and any unlisted
			// mode, such as the digital ones, leaves "-".
			s = Rig.Mode.ToString();
			if (s == "PM_AM")
				Module1.omnirigmode = "AM";
			else if (s == "PM_CW_U")
				Module1.omnirigmode = "CW";
			else if (s == "PM_CW_L")
				Module1.omnirigmode = "CW";
			else if (s == "PM_SSB_L")
				Module1.omnirigmode = "LSB";
			else if (s == "PM_SSB_U")
				Module1.omnirigmode = "USB";
			else if (s == "PM_FM")
				Module1.omnirigmode = "FM";
		}

		public void SetOmniRigMode(object smode)
		{
			// Comparisons are case-sensitive; narrow, wide and WFM variants collapse to one
			// OmniRig mode, CW always uses the upper sideband, and an unrecognised string leaves
			// the rig's mode unchanged.
			if (Operators.ConditionalCompareObjectEqual(smode, "AM", false))
				Rig.Mode = RigParamX.PM_AM;
			else if (Operators.ConditionalCompareObjectEqual(smode, "AM Narrow", false))
				Rig.Mode = RigParamX.PM_AM;
			else if (Operators.ConditionalCompareObjectEqual(smode, "AM Wide", false))
				Rig.Mode = RigParamX.PM_AM;
			else if (Operators.ConditionalCompareObjectEqual(smode, "CW", false))
				Rig.Mode = RigParamX.PM_CW_U;
			else if (Operators.ConditionalCompareObjectEqual(smode, "CW Narrow", false))
				Rig.Mode = RigParamX.PM_CW_U;
			else if (Operators.ConditionalCompareObjectEqual(smode, "FM", false))
				Rig.Mode = RigParamX.PM_FM;
			else if (Operators.ConditionalCompareObjectEqual(smode, "FM Narrow", false))
				Rig.Mode = RigParamX.PM_FM;
			else if (Operators.ConditionalCompareObjectEqual(smode, "WFM", false))
				Rig.Mode = RigParamX.PM_FM;
			else if (Operators.ConditionalCompareObjectEqual(smode, "USB", false))
				Rig.Mode = RigParamX.PM_SSB_U;
			else if (Operators.ConditionalCompareObjectEqual(smode, "LSB", false))
				Rig.Mode = RigParamX.PM_SSB_L;
		}
	}
}
