/*
 * Declares static P/Invoke bindings through which the rest of the program drives a device via a
 * native library: connecting, one-shot commands, reading and writing settings and user records
 * held in structs passed by reference, reading log records in batches, and encode/decode helpers
 * for packed byte and time fields. Only signatures live here, and no managed state is kept. None
 * of the command calls after the open call takes a connection handle, so which device they address
 * is decided inside the native library. The class also binds a second library whose watch and
 * callback functions start, stop and report listening on a port.
 */
using System;
using System.Runtime.InteropServices;

namespace Autodown
{
    /// <summary>
    /// Holds only static extern members, so it is never instantiated for its state. A missing DLL
    /// or entry point surfaces as an exception on the first call to that member, not when the class
    /// loads.
    /// </summary>
    class SyFunctions
    {
        /// <summary>
        /// BestFitMapping and ThrowOnUnmappableChar only affect conversion of text to ANSI, so
        /// under CharSet.Unicode they change nothing for these declarations. The IntPtr param is
        /// handed over as a raw pointer, so the caller keeps ownership of whatever memory it points
        /// to.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdOpenDevice(Byte dk, IntPtr param, uint devAddr, uint password, Byte traceIO);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CloseCom();

        /// <summary>
        /// Is a separate native entry point from CloseCom above, and takes no arguments either, so
        /// neither call identifies which connection it ends.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdHardCloseDevice();

        /// <summary>
        /// Takes no arguments and returns only an int, so any check it makes is against the
        /// connection the native library already holds.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdTestConn2Device();

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdLockDevice();

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdUnLockDevice();

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGotoISP();

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdOpenDoor();

        /// <summary>
        /// Unlike CmdOpenDoor, this names the target by a numeric devID instead of relying on the
        /// open connection.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdOpenDoorByUDP(uint devID);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdCloseDoor();


        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdSet2Default();

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdDeviceBeep();

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdRebootDevice();

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdClearAdmin();

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdClearAllUser();

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdClearAllTempUser();

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdClearAllCoerceFingerPrint();

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdClearAllDailyEntry();

        /// <summary>
        /// Each part is passed by reference so the native call writes it into the caller's
        /// variables. The year is a ushort while the other parts are single bytes, so each byte
        /// part only holds 0–255.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGetTime(ref ushort Year, ref Byte Month, ref Byte Date, ref Byte Hour, ref Byte Min, ref Byte Sec);

        /// <summary>
        /// Takes an extra Day byte between Date and Hour that CmdGetTime does not return, so a
        /// value read with CmdGetTime cannot be passed straight back without supplying it.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdSetDeviceTime(ushort Year, Byte Month, Byte Date, Byte Day, Byte Hour, Byte Min, Byte Sec);

        /// <summary>
        /// The array is passed as a pointer to 2-byte characters with no length, so the native side
        /// can only find the end of the name from the array's contents.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGetCorrectImage(char[] fileName);

        /// <summary>
        /// The get/set pairs from here on share one pattern: the struct is passed by reference, so
        /// a get fills the caller's variable in place and a set reads the fields the caller
        /// prepared.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGetCommOption(ref SyCommOption co);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdSetCommOption(ref SyCommOption co);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGetDailyEntryOption(ref SyDailyEntryOption deo);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdSetDailyEntryOption(ref SyDailyEntryOption deo);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGetSystemOption(ref SySystemOption so);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdSetSystemOption(ref SySystemOption so);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGetPowerManage(ref SyPowerManage pm);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdSetPowerManage(ref SyPowerManage pm);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGetSystemInfo(ref SySystemInfo si);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdSetSystemInfo(ref SySystemInfo si);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGetAccessOption(ref SyAccessOption ao);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdSetAccessOption(ref SyAccessOption ao);

        /// <summary>
        /// The group id is a Byte, so at most 256 distinct ids (0–255) can be addressed through
        /// this call and its setter.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGetGroup(ref SyGroupRestrict gr, Byte grId);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdSetGroup(ref SyGroupRestrict gr, Byte grId);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGetCooperationTeam(ref ushort ct, Byte ctId);

        /// <summary>
        /// The getter takes the value by reference to fill it, while the setter passes it by value.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdSetCooperationTeam(ushort ct, Byte ctId);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGetAccessTimeParam(ref SyWeekTime wt, Byte wtId);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdSetAccessTimeParam(ref SyWeekTime wt, Byte wtId);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGetCountOfValidUserID(ref ushort cnt);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGetCount(ref ushort cnt);

        /// <summary>
        /// The array is marked In and Out so values the native side writes are copied back. Only a
        /// pointer crosses the boundary, so cnt is the sole length the native side sees and the
        /// array needs at least that many elements, for example a count read first with
        /// CmdGetCountOfValidUserID.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGetAllValidUserID([In][Out] ushort[] idIndex, ushort cnt);

        /// <summary>
        /// User ids throughout are ushort, so they range 0–65535. The free id comes back through
        /// the reference.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGetFreeUserID(ref ushort userId, Byte kind);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdDeleteUserInfo(ushort userId, Byte kind);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdTemp2NormalUser(ushort userId);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdDeleteCoerceFingerPrintByUserID(ushort userId);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGetUserInfo(ref SyUserInfoExt uie, ushort userId);

        /// <summary>
        /// Binds a second native entry point with the same signature as CmdGetUserInfo; both fill
        /// the same struct type.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGetUserInfo2(ref SyUserInfoExt uie, ushort userId);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdSetUserInfo(ref SyUserInfoExt uie, ushort userId);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdRegisterUser(ref SyUserInfoExt uie, Byte kind);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdReg(ref SyUserInfoExt uie, Byte kind);

        /// <summary>
        /// Takes no argument, so the result it reports is kept inside the native library between a
        /// registration call and this one.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGetLastRegisterResult();

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGetCountOfUserFingerPrint(ref ushort cnt, ushort userId);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGetUserFingerPrint(ref SyFingerTemplate ft, ushort userId, ushort ftId);

        /// <summary>
        /// Differs from CmdGetUserFingerPrint only in the template struct type it fills, so the
        /// caller picks the layout by choosing the overload.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGetUserFingerPrintEx(ref SyFingerTemplateEx ft, ushort userId, ushort ftId);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdSetCountOfUserFingerPrint(ushort userId, ushort ftCnt);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdSetUserFingerPrint(ref SyFingerTemplate ft, ushort userId, ushort ftId);

        /// <summary>
        /// Overloads the previous declaration under the same method name, so both bind the same
        /// native entry point; the native function receives whichever struct layout the caller
        /// passes.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdSetUserFingerPrint(ref SyFingerTemplateEx ft, ushort userId, ushort ftId);

        /// <summary>
        /// Both counts are ints written back through references; location in the next call is also
        /// an int.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGetCountOfValidDailyEntryRecord(ref int totalCnt, ref int unreadPos);

        /// <summary>
        /// cnt is a byte, so one call can request at most 255 records. Reading 600 records takes at
        /// least three calls (255, 255, 90), and the array must hold at least cnt elements because
        /// it is copied back after the call.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdGetValidDailyEntryRecord([In][Out] SyLogRecord[] der, int location, byte cnt);

        /// <summary>
        /// Passes a single record by reference rather than an array, even though a ushort count
        /// goes with it.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdStressTest(ref SyLogRecord der, ushort cnt);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdStartDetectionNewDailyEntryRecord(ref SyNetCfg nc);

        /// <summary>
        /// Returns nothing, so stopping detection reports no status. It takes no argument either
        /// and carries no reference to the SyNetCfg given when detection started.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern void CmdEndDetectionNewDailyEntryRecord();

        /// <summary>
        /// recnum is passed beside the array since the native side receives only a pointer, not the
        /// array's length.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdTellNORec(uint devID, ushort recnum, ushort[] bh);

        /// <summary>
        /// Both the record and the device id are written back through references, so one call
        /// yields the record together with the id it came from.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int CmdExtractLastDailyEntry(ref SyLogRecordEX der, ref uint devId);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern void DecodeSyUserType(Byte ut, ref Byte power, ref Byte isTemp, ref Byte hasCPF);

        /// <summary>
        /// ut is passed by reference so the packed byte is written into the caller's variable,
        /// mirroring DecodeSyUserType above.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern void EncodeSyUserType(ref Byte ut, Byte power, Byte isTemp, Byte hasCPF);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern void DecodeSyEnrollState(Byte es, ref Byte fpCnt, ref Byte enablePswd, ref Byte enableCard, ref Byte enable);

        /// <summary>
        /// Drops the CharSet setting that the surrounding declarations use; CharSet only governs
        /// string and char marshaling, so it has no effect on these byte-only parameters.
        /// </summary>
        [DllImport("xfic2.dll", BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern void EncodeSyEnrollState(ref Byte es, Byte fpCnt, Byte enablePswd, Byte enableCard, Byte enable);

        [DllImport("xfic2.dll")]
        public static extern void DecodeSyDailyEntryType(Byte det, ref Byte kind, ref Byte hasCooperated, ref Byte hasSetup, ref Byte hasOpenDoor, ref Byte hasAlarm);

        /// <summary>
        /// The outputs run from seconds up to year, the reverse of CmdGetTime's year-first order,
        /// so callers must match arguments by name rather than copy the other call's order.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern void DecodeSyDailyEntryTime(uint det, ref Byte sec, ref Byte min, ref Byte hour, ref Byte date, ref Byte month, ref ushort year);

        /// <summary>
        /// The packed uint returned here has the same type that DecodeUserHoldTime takes, and both
        /// list their parts from seconds to year in the same order.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern UInt32 EncodeUserHoldTime(Byte sec, Byte min, Byte hour, Byte date, Byte month, ushort year);

        [DllImport("xfic2.dll", CharSet = CharSet.Unicode, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern void DecodeUserHoldTime(uint uht, ref Byte sec, ref Byte min, ref Byte hour, ref Byte date, ref Byte month, ref ushort year);

        /// <summary>
        /// The shift is passed without ref here, while the read call below takes it by reference to
        /// fill it.
        /// </summary>
        [DllImport("xfic2.dll")]
        public static extern int CmdSetWorkingshift(int workingShiftNum, WorkingShift workingShift);

        [DllImport("xfic2.dll")]
        public static extern int CmdReadWorkingshift(int workingShiftNum, ref WorkingShift workingShift);

        /// <summary>
        /// The dates go in by value; the start index and count are passed by reference so the
        /// native call can write both back.
        /// </summary>
        [DllImport("xfic2.dll")]
        public static extern int CmdReadLogDuringDate(SyDate formDate,SyDate toDate,ref int logStartIndex, ref int LogCnt);

        /// <summary>
        /// Uses CharSet.Ansi, so the device name is converted to a null-terminated 8-bit string in
        /// the current code page, and characters outside it are replaced rather than raising an
        /// error.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Ansi)]
        public static extern int CmdOpenDeviceByUsb(string wcsDevName, uint devAddr, uint password, Byte traceIO);

        /// <summary>
        /// Follows the same pattern as the working-shift pair: the bell structure goes in without
        /// ref when setting and by reference when reading, keyed by an int day of week.
        /// </summary>
        [DllImport("xfic2.dll")]
        public static extern int CmdSetAlarm(int dayOfWeek, SYS_BELL pSysBell);

        [DllImport("xfic2.dll")]
        public static extern int CmdReadAlarm(int dayOfWeek, ref SYS_BELL pSysBell);

        /// <summary>
        /// The port name is marshaled as a null-terminated UTF-16 string. The bool result uses the
        /// default 4-byte Win32 BOOL marshaling, so any non-zero native value reads as true.
        /// </summary>
        [DllImport("xfic2.dll", CharSet = CharSet.Unicode)]
        public static extern bool OpenCom(String port, int devAddr,	UInt32 baudrate);

        /// <summary>
        /// Binds a second native library, so these three calls are resolved and loaded
        /// independently of the command calls above.
        /// </summary>
        [DllImport("xfic_real.dll", CharSet = CharSet.Ansi, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int StartWatch(int port);

        [DllImport("xfic_real.dll", CharSet = CharSet.Ansi, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int EndWatch();

        /// <summary>
        /// If OnDataEvent is a delegate type, it is handed over as a function pointer, and the
        /// caller must keep the delegate referenced for as long as native code may invoke it, since
        /// the marshaler does not keep it alive.
        /// </summary>
        [DllImport("xfic_real.dll", CharSet = CharSet.Ansi, BestFitMapping = true, ThrowOnUnmappableChar = false)]
        public static extern int SetOnDataEvent(OnDataEvent data);

    }
}
