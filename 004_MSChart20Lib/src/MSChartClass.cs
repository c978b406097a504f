namespace MSChart20Lib
{
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Licensed ActiveX control: FLicensed means creation needs a licence key. Events come from
    /// _DMSChartEvents; the double-null-terminated string lists the source interfaces. ChartData is
    /// the default member.
    /// </summary>
    [Guid("3A2B370C-BA0A-11D1-B137-0000F8753F5D"), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl), ComSourceInterfaces("MSChart20Lib._DMSChartEvents\0\0"), DefaultMember("ChartData"), ComImport, ClassInterface(ClassInterfaceType.None)]
    public class MSChartClass : _DMSChart, MSChart, _DMSChartEvents_Event
    {
        /// <summary>
        /// DispId -552 is the standard COM AboutBox slot, hidden from browsers.
        /// </summary>
        [DispId(-552), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void AboutBox();
        /// <summary>
        /// DispId -550 is the standard COM Refresh slot.
        /// </summary>
        [DispId(-550), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Refresh();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x31)]
        public virtual extern void EditPaste();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(50)]
        public virtual extern void EditCopy();
        [DispId(0x34), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Layout();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x35)]
        public virtual extern void ToDefaults();
        /// <summary>
        /// Five short arguments: a part id and up to four indices.
        /// </summary>
        [DispId(0x38), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SelectPart([In] short part, [In] short index1, [In] short index2, [In] short index3, [In] short index4);
        /// <summary>
        /// Returns the current selection through the same five out shorts.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x39)]
        public virtual extern void GetSelectedPart(out short part, out short index1, out short index2, out short index3, out short index4);
        /// <summary>
        /// Hit-tests a point given in twips and reports the part and indices through out shorts.
        /// </summary>
        [DispId(0x3b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void TwipsToChartPart([In] int xVal, [In] int yVal, out short part, out short index1, out short index2, out short index3, out short index4);
        /// <summary>
        /// DispId 0x610 is the standard OLE drag method slot.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x610)]
        public virtual extern void OLEDrag();
    }
}
