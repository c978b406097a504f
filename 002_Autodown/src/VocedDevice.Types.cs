using System.Runtime.InteropServices;

namespace Autodown
{
    // The records that the terminal SDK reads and writes through the declarations in
    // VocedDevice.Service.cs, and the callback of its live watch. The fields follow the names and
    // comments of those declarations and the fields that the program's own device code reads from
    // the same SDK's records (user, fingerprint, log and system-information records). All are
    // laid out in order with 1-byte packing, arrays inline.

    /// <summary>
    /// The user part of SyUserInfoExt. sUserType packs power, temporary and coerce-fingerprint
    /// flags (EncodeSyUserType); sEnrollStatus packs the fingerprint count and the password, card
    /// and enabled flags (EncodeSyEnrollState); MbIndex marks the enrolled fingers.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 1, CharSet = CharSet.Unicode)]
    public struct SyUserInfo
    {
        public ushort wUserID;
        public byte sUserType;
        public byte sEnrollStatus;
        public byte cVerifyType;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 8)]
        public string strName;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 3)]
        public byte[] cValidTime;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 10)]
        public ushort[] MbIndex;
    }

    /// <summary>
    /// A user with the card number and password that CmdGetUserInfo and CmdSetUserInfo carry.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 1, CharSet = CharSet.Unicode)]
    public struct SyUserInfoExt
    {
        public SyUserInfo sUserInfo;
        public uint dwCardID;
        public uint dwPws;
    }

    /// <summary>
    /// One finger's template, 512 bytes.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 1)]
    public struct SyFingerTemplate
    {
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 512)]
        public byte[] data;
    }

    /// <summary>
    /// The extended template that the same export takes in place of SyFingerTemplate: room for a
    /// template of twice the size.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 1)]
    public struct SyFingerTemplateEx
    {
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 1024)]
        public byte[] data;
    }

    /// <summary>
    /// One daily entry: who, cLogType as DecodeSyDailyEntryType unpacks it, and sRecordTime as
    /// DecodeSyDailyEntryTime unpacks it.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 1)]
    public struct SyLogRecord
    {
        public ushort wUserID;
        public byte cLogType;
        public uint sRecordTime;
    }

    /// <summary>
    /// A daily entry as the live watch reports it, with the card number read.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 1)]
    public struct SyLogRecordEX
    {
        public ushort wUserID;
        public byte cLogType;
        public uint sRecordTime;
        public uint dwCardID;
    }

    /// <summary>
    /// A calendar day, the bounds of CmdReadLogDuringDate.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 1)]
    public struct SyDate
    {
        public ushort wYear;
        public byte cMonth;
        public byte cDay;
    }

    /// <summary>
    /// The terminal's identity and its counts of users, templates, passwords, cards, managers and
    /// log records.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 1)]
    public struct SySystemInfo
    {
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 13)]
        public byte[] cSerialNum;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public byte[] cManuName;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 8)]
        public byte[] cDevName;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public byte[] cAlgVer;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 24)]
        public byte[] cFirmwareVer;
        public ushort wUserCnt;
        public ushort wFpCnt;
        public ushort wPwsCnt;
        public ushort wCardCnt;
        public ushort wAdminCnt;
        public ushort wLogCnt;
        public ushort wAttLogCnt;
        public ushort wAdminLogCnt;
    }

    /// <summary>
    /// How the terminal is reached: its address, password and serial speed, the values that
    /// CmdOpenDevice and OpenCom take.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 1)]
    public struct SyCommOption
    {
        public uint dwDevAddr;
        public uint dwPassword;
        public uint dwBaudrate;
    }

    /// <summary>
    /// The terminal's network settings, also those that the live detection of new entries uses.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 1)]
    public struct SyNetCfg
    {
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 4)]
        public byte[] cIPAddr;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 4)]
        public byte[] cNetMask;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 4)]
        public byte[] cGateway;
        public ushort wPort;
    }

    /// <summary>
    /// How daily entries are kept: the minutes before the same user's entry is recorded again,
    /// and the count of free records below which the terminal warns.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 1)]
    public struct SyDailyEntryOption
    {
        public byte cReEntryMinutes;
        public ushort wAlarmFreeCnt;
    }

    /// <summary>
    /// General settings of the terminal: language, speaker volume and the default verify mode.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 1)]
    public struct SySystemOption
    {
        public byte cLanguage;
        public byte cVolume;
        public byte cVerifyType;
    }

    /// <summary>
    /// Power management: idle minutes before the terminal sleeps and before it switches off
    /// (0 for never).
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 1)]
    public struct SyPowerManage
    {
        public byte cSleepMinutes;
        public byte cPowerOffMinutes;
    }

    /// <summary>
    /// Door control: the seconds the lock stays open (CmdOpenDoor) and the seconds the door may
    /// stand open before the alarm.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 1)]
    public struct SyAccessOption
    {
        public byte cLockSeconds;
        public byte cDoorAlarmSeconds;
    }

    /// <summary>
    /// An access time: from and to hour and minute for each day of the week, Sunday first.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 1)]
    public struct SyWeekTime
    {
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 7 * 4)]
        public byte[] cDayTimes;
    }

    /// <summary>
    /// An access group: the access time (CmdGetAccessTimeParam's id) in which its members may
    /// pass.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 1)]
    public struct SyGroupRestrict
    {
        public byte cWeekTimeID;
    }

    /// <summary>
    /// A working shift: its start and end hour and minute.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 1)]
    public struct WorkingShift
    {
        public byte cStartHour;
        public byte cStartMinute;
        public byte cEndHour;
        public byte cEndMinute;
    }

    /// <summary>
    /// The bells of one day of the week: the hour and minute of each, and how many seconds they
    /// ring.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 1)]
    public struct SYS_BELL
    {
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 8)]
        public byte[] cHour;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 8)]
        public byte[] cMinute;
        public byte cRingSeconds;
    }

    /// <summary>
    /// The live watch's callback: an entry as it is made, with the id of the terminal that made
    /// it, the pair that CmdExtractLastDailyEntry also returns.
    /// </summary>
    [UnmanagedFunctionPointer(CallingConvention.StdCall)]
    public delegate void OnDataEvent(ref SyLogRecordEX record, uint devId);
}
