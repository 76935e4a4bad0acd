/*
 * Hosts a COM combo-box control inside a Windows Forms AxHost and exposes its properties, methods
 * and events as ordinary .NET members. The constructor hands the class id to AxHost, which creates
 * the control and then calls AttachInterfaces to fill the ocx field, CreateSink to hook the
 * control's event interface to an event multicaster, and DetachSink when the control is released.
 * Most properties and methods forward straight to ocx and throw InvalidActiveXStateException while
 * ocx is null. The inherited color, font, enabled and layout-direction properties fall back to the
 * base control's values instead of throwing. RowSource is held in a field and pushed into the
 * control once it becomes in-place active, and the internal RaiseOn methods forward incoming
 * notifications to this class's events.
 */
namespace AxMSDataListLib {
    using System;
    using System.Windows.Forms;
    using System.ComponentModel;
    using System.Drawing;

    ///<summary>
    /// Wrapper class for ActiveX control <c>DataCombo</c>.
    ///</summary>
    [DefaultEvent("Change")]
    [System.Windows.Forms.AxHost.ClsidAttribute("{F0D2F21C-CCB0-11D0-A316-00AA00688B10}")]
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.ComponentModel.DefaultPropertyAttribute("defText")]
    public class AxDataCombo : AxHost {

        ///<summary>
        /// Referenced ActiveX control.
        ///</summary>
        private MSDataListLib.IDataCombo ocx = null;

        /// <summary>
        /// Sink object built in CreateSink with a reference to this wrapper, so the control's
        /// notifications can reach the RaiseOn methods; it stays null until CreateSink runs.
        /// </summary>
        private AxDataComboEventMulticaster eventMulticaster = null;

        /// <summary>
        /// Handle for the link between the control's event interface and eventMulticaster. If
        /// CreateSink failed, it stays null and the Disconnect call in DetachSink throws, which
        /// that method's empty catch absorbs.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// Local copy of the row source, so RowSource can be assigned before the control exists;
        /// the getter always returns this field, and OnInPlaceActive copies it into the control.
        /// </summary>
        private msdatasrc.DataSource axRowSource;

        ///<summary>
        /// Initializes new instance of AxDataCombo.
        ///</summary>
        public AxDataCombo() : 
                base("F0D2F21C-CCB0-11D0-A316-00AA00688B10") {
            // Registers AboutBox with AxHost so the host's about-box entry runs it; it still
            // throws InvalidActiveXStateException if invoked before ocx is attached.
            SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
        }

        /// <summary>
        /// Hidden from designer serialization and the property grid, so designers neither save nor
        /// show it; dispatch id 0 marks it as the control's default member.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispId(0)]
        public virtual string defText {
            get {
                // Every plain pass-through member uses this guard: ocx is null until
                // AttachInterfaces succeeds, so an early access gets an
                // InvalidActiveXStateException naming the member and whether it was a get or set,
                // rather than a NullReferenceException.
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("defText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // No value is cached in the wrapper; each read goes to the live control.
                return ocx.defText;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("defText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.defText = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(1)]
        public virtual string ListField {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ListField", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ListField;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ListField", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ListField = value;
            }
        }

        /// <summary>
        /// BindableSupport.Default leaves the data-binding decision to the default rules; the value
        /// itself is always read from and written to the control, so binding before creation hits
        /// the ocx guard.
        /// </summary>
        [System.ComponentModel.Bindable(System.ComponentModel.BindableSupport.Default)]
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(2)]
        public virtual string BoundText {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BoundText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.BoundText;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BoundText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.BoundText = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(3)]
        public virtual string BoundColumn {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BoundColumn", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.BoundColumn;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BoundColumn", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.BoundColumn = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(4)]
        public virtual MSDataListLib.StyleConstants Style {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Style", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Style;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Style", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Style = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(-521)]
        public virtual MSDataListLib.MousePointerConstants MousePointer {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MousePointer", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.MousePointer;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MousePointer", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.MousePointer = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(6)]
        public virtual bool Locked {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Locked", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Locked;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Locked", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Locked = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(7)]
        [System.Runtime.InteropServices.ComAliasName("stdole.IPictureDisp")]
        public virtual System.Drawing.Image MouseIcon {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MouseIcon", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // GetPictureFromIPicture builds a .NET image from the control's picture; the cast
                // only narrows the returned object to Image.
                return ((System.Drawing.Image)(AxHost.GetPictureFromIPicture(ocx.MouseIcon)));
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MouseIcon", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The reverse conversion wraps the image as a COM picture before handing it to the
                // control.
                ocx.MouseIcon = ((stdole.IPictureDisp)(AxHost.GetIPictureFromPicture(value)));
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(8)]
        public virtual bool IntegralHeight {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IntegralHeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.IntegralHeight;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IntegralHeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.IntegralHeight = value;
            }
        }

        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(9)]
        public virtual int SelStart {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelStart", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SelStart;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelStart", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SelStart = value;
            }
        }

        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(10)]
        public virtual int SelLength {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelLength", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SelLength;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelLength", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SelLength = value;
            }
        }

        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(11)]
        public virtual string SelText {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SelText;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SelText = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(12)]
        public virtual MSDataListLib.MatchEntryConstants MatchEntry {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MatchEntry", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.MatchEntry;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MatchEntry", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.MatchEntry = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(13)]
        public virtual object SelectedItem {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelectedItem", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SelectedItem;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(14)]
        public virtual short VisibleCount {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VisibleCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.VisibleCount;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(15)]
        public virtual string CtlText {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Text;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Text = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.Browsable(true)]
        [System.Runtime.InteropServices.DispId(-501)]
        [System.Runtime.InteropServices.ComAliasName("System.UInt32")]
        public override System.Drawing.Color BackColor {
            get {
                // PropsValid is AxHost's check that the control's properties can be queried;
                // without it the getter could ask a control that is not ready.
                if (((ocx != null) 
                            && base.PropsValid())) {
                    // An OLE color is stored as 0x00BBGGRR, so the value 0x000000FF converts to
                    // Color.Red.
                    return System.Windows.Forms.AxHost.GetColorFromOleColor(ocx.BackColor);
                }
                return base.BackColor;
            }
            set {
                // The base is set first so the color survives even when ocx is still null; it is
                // then forwarded only if the control is attached.
                base.BackColor = value;
                if ((ocx != null)) {
                    // Color.Red becomes the OLE color 0x000000FF on the way into the control.
                    ocx.BackColor = System.Windows.Forms.AxHost.GetOleColorFromColor(value);
                }
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.Browsable(true)]
        [System.Runtime.InteropServices.DispId(-513)]
        [System.Runtime.InteropServices.ComAliasName("System.UInt32")]
        public override System.Drawing.Color ForeColor {
            get {
                if (((ocx != null) 
                            && base.PropsValid())) {
                    // Same read pattern as BackColor: the control's color wins once it is ready,
                    // the base value before that.
                    return System.Windows.Forms.AxHost.GetColorFromOleColor(ocx.ForeColor);
                }
                return base.ForeColor;
            }
            set {
                // Stored in the base first, so a color set at design time before creation is not
                // lost.
                base.ForeColor = value;
                if ((ocx != null)) {
                    ocx.ForeColor = System.Windows.Forms.AxHost.GetOleColorFromColor(value);
                }
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.Browsable(true)]
        [System.Runtime.InteropServices.DispId(-512)]
        [System.Runtime.InteropServices.ComAliasName("stdole.IFontDisp")]
        public override System.Drawing.Font Font {
            get {
                if (((ocx != null) 
                            && base.PropsValid())) {
                    return System.Windows.Forms.AxHost.GetFontFromIFont(ocx.Font);
                }
                return base.Font;
            }
            set {
                // Base assignment happens regardless of ocx, keeping the font available for the
                // base control's own use.
                base.Font = value;
                if ((ocx != null)) {
                    // GetIFontFromFont wraps the .NET font; the cast narrows it to the dispatch
                    // font interface the control expects.
                    ocx.Font = ((stdole.IFontDisp)(System.Windows.Forms.AxHost.GetIFontFromFont(value)));
                }
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.Browsable(true)]
        [System.Runtime.InteropServices.DispId(-514)]
        public override bool Enabled {
            get {
                if (((ocx != null) 
                            && base.PropsValid())) {
                    return ocx.Enabled;
                }
                return base.Enabled;
            }
            set {
                base.Enabled = value;
                if ((ocx != null)) {
                    // Forwarded only when the control exists; otherwise only the base value
                    // changes.
                    ocx.Enabled = value;
                }
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(19)]
        public virtual bool MatchedWithList {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MatchedWithList", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.MatchedWithList;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(20)]
        public virtual MSDataListLib.AppearanceConstants Appearance {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Appearance", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Appearance;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Appearance", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Appearance = value;
            }
        }

        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(-515)]
        [System.Runtime.InteropServices.ComAliasName("System.Int32")]
        public virtual int Hwnd {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Hwnd", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Hwnd;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.Browsable(true)]
        [System.Runtime.InteropServices.DispId(-611)]
        public override bool RightToLeft {
            get {
                if (((ocx != null) 
                            && base.PropsValid())) {
                    return ocx.RightToLeft;
                }
                return base.RightToLeft;
            }
            set {
                base.RightToLeft = value;
                if ((ocx != null)) {
                    ocx.RightToLeft = value;
                }
            }
        }

        [System.Runtime.InteropServices.DispId(104)]
        public virtual msdatasrc.DataSource RowSource {
            get {
                return this.axRowSource;
            }
            set {
                // Stored first, so OnInPlaceActive has a value to apply even when the forward
                // below is skipped.
                this.axRowSource = value;
                if (((ocx != null) 
                            && base.PropsValid())) {
                    ocx.RowSource = ((msdatasrc.DataSource)(value));
                }
            }
        }

        [System.ComponentModel.Bindable(System.ComponentModel.BindableSupport.Yes)]
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(103)]
        public virtual string RowMember {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowMember", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.RowMember;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowMember", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowMember = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(1550)]
        public virtual MSDataListLib.OLEDragConstants OLEDragMode {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OLEDragMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.OLEDragMode;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OLEDragMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.OLEDragMode = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(1551)]
        public virtual MSDataListLib.OLEDropConstants OLEDropMode {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OLEDropMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.OLEDropMode;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OLEDropMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.OLEDropMode = value;
            }
        }

        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(100)]
        public virtual short CachePages {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CachePages", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CachePages;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CachePages", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.CachePages = value;
            }
        }

        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(101)]
        public virtual short CachePageSize {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CachePageSize", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CachePageSize;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CachePageSize", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.CachePageSize = value;
            }
        }

        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(102)]
        public virtual bool SmoothScroll {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SmoothScroll", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SmoothScroll;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SmoothScroll", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SmoothScroll = value;
            }
        }

        /// <summary>
        /// Each event below is raised only by its matching RaiseOn method, using the control's own
        /// argument types.
        /// </summary>
        public event DDataComboEvents_OLEDragDropEventHandler OLEDragDrop;

        public event DDataComboEvents_OLEDragOverEventHandler OLEDragOver;

        public event DDataComboEvents_OLECompleteDragEventHandler OLECompleteDrag;

        public event DDataComboEvents_OLESetDataEventHandler OLESetData;

        public event DDataComboEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;

        public event DDataComboEvents_OLEStartDragEventHandler OLEStartDrag;

        /// <summary>
        /// Plain EventHandler with no arguments from the control; it is the DefaultEvent named on
        /// the class, so designers pick it first.
        /// </summary>
        public event System.EventHandler Change;

        /// <summary>
        /// Named with an Event suffix so it stays separate from the inherited MouseUp; KeyUpEvent,
        /// KeyPressEvent, KeyDownEvent and ClickEvent follow the same rule for their inherited
        /// counterparts.
        /// </summary>
        public event DDataComboEvents_MouseUpEventHandler MouseUpEvent;

        public event DDataComboEvents_MouseMoveEventHandler MouseMoveEvent;

        public event DDataComboEvents_MouseDownEventHandler MouseDownEvent;

        public event DDataComboEvents_KeyUpEventHandler KeyUpEvent;

        public event DDataComboEvents_KeyPressEventHandler KeyPressEvent;

        public event DDataComboEvents_KeyDownEventHandler KeyDownEvent;

        public event DDataComboEvents_DblClickEventHandler DblClick;

        public event DDataComboEvents_ClickEventHandler ClickEvent;

        /// <summary>
        /// Starts a drag from the control on request; the guard throws if the control is not
        /// attached.
        /// </summary>
        public virtual void OLEDrag() {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OLEDrag", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.OLEDrag();
        }

        /// <summary>
        /// Named CtlRefresh so the inherited Refresh is not replaced; this one asks the control
        /// itself to refresh.
        /// </summary>
        public virtual void CtlRefresh() {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlRefresh", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.Refresh();
        }

        /// <summary>
        /// Reached from the host's about-box entry registered in the constructor, as well as by
        /// direct calls.
        /// </summary>
        public virtual void AboutBox() {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AboutBox", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.AboutBox();
        }

        /// <summary>
        /// nIndex is handed to the control as is, with no range check here; the item comes back as
        /// an untyped object.
        /// </summary>
        public virtual object get_VisibleItems(short nIndex) {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_VisibleItems", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.get_VisibleItems(nIndex);
        }

        /// <summary>
        /// Forwarded with no arguments; the guard throws before the control exists.
        /// </summary>
        public virtual void ReFill() {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ReFill", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.ReFill();
        }

        ///<summary>
        /// Creates connection point.
        ///</summary>
        /// <remarks>
        /// Called in the course of ActiveX control creation.
        /// </remarks>
        protected override void CreateSink() {
            // The multicaster must exist before the cookie so the connection point has a sink to
            // call. Any failure, such as ocx still being null or the control not offering the
            // event interface, is absorbed, leaving the wrapper working but silent with no events
            // raised.
            try {
                eventMulticaster = new AxDataComboEventMulticaster(this);
                cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(MSDataListLib.DDataComboEvents));
            }
            catch (Exception) {
            }
        }

        ///<summary>
        /// Disconnects connection point.
        ///</summary>
        /// <remarks>
        /// Called when the ActiveX control is released.
        /// </remarks>
        protected override void DetachSink() {
            // Any failure, including a null cookie after a failed CreateSink, is absorbed so
            // releasing the control does not throw.
            try {
                cookie.Disconnect();
            }
            catch (Exception) {
            }
        }

        ///<summary>
        /// Obtains the runtime control interface.
        ///</summary>
        /// <remarks>
        /// Called in the course of ActiveX control creation.
        /// </remarks>
        protected override void AttachInterfaces() {
            // GetOcx returns the created COM object, and the cast asks for the control's
            // interface. If the cast fails, the exception is absorbed and ocx stays null, so every
            // guarded member later throws InvalidActiveXStateException.
            try {
                ocx = ((MSDataListLib.IDataCombo)(this.GetOcx()));
            }
            catch (Exception) {
            }
        }

        internal void RaiseOnOLEDragDrop(object sender, DDataComboEvents_OLEDragDropEvent e) {
            // The null check skips raising when nobody has subscribed. The sender and arguments
            // received from the sink are passed on unchanged, so sender is whatever the sink
            // supplied, not necessarily this wrapper.
            if ((this.OLEDragDrop != null)) {
                OLEDragDrop(sender, e);
            }
        }

        internal void RaiseOnOLEDragOver(object sender, DDataComboEvents_OLEDragOverEvent e) {
            // Same forwarding pattern as RaiseOnOLEDragDrop, for drag-over notifications.
            if ((this.OLEDragOver != null)) {
                OLEDragOver(sender, e);
            }
        }

        internal void RaiseOnOLECompleteDrag(object sender, DDataComboEvents_OLECompleteDragEvent e) {
            // Forwards the drag-completion notification with the same null check.
            if ((this.OLECompleteDrag != null)) {
                OLECompleteDrag(sender, e);
            }
        }

        internal void RaiseOnOLESetData(object sender, DDataComboEvents_OLESetDataEvent e) {
            // Forwards the set-data notification; handlers receive the control's argument object
            // directly.
            if ((this.OLESetData != null)) {
                OLESetData(sender, e);
            }
        }

        internal void RaiseOnOLEGiveFeedback(object sender, DDataComboEvents_OLEGiveFeedbackEvent e) {
            // Forwards the feedback notification unchanged.
            if ((this.OLEGiveFeedback != null)) {
                OLEGiveFeedback(sender, e);
            }
        }

        internal void RaiseOnOLEStartDrag(object sender, DDataComboEvents_OLEStartDragEvent e) {
            // Forwards the drag-start notification unchanged.
            if ((this.OLEStartDrag != null)) {
                OLEStartDrag(sender, e);
            }
        }

        internal void RaiseOnChange(object sender, System.EventArgs e) {
            // Change carries plain EventArgs, so handlers must query the control's properties for
            // the new text.
            if ((this.Change != null)) {
                Change(sender, e);
            }
        }

        internal void RaiseOnMouseUpEvent(object sender, DDataComboEvents_MouseUpEvent e) {
            // Reaches MouseUpEvent, not the inherited MouseUp, which this method never raises.
            if ((this.MouseUpEvent != null)) {
                MouseUpEvent(sender, e);
            }
        }

        internal void RaiseOnMouseMoveEvent(object sender, DDataComboEvents_MouseMoveEvent e) {
            // Reaches MouseMoveEvent only; the inherited MouseMove is not involved here.
            if ((this.MouseMoveEvent != null)) {
                MouseMoveEvent(sender, e);
            }
        }

        internal void RaiseOnMouseDownEvent(object sender, DDataComboEvents_MouseDownEvent e) {
            // Reaches MouseDownEvent only; the inherited MouseDown is not involved here.
            if ((this.MouseDownEvent != null)) {
                MouseDownEvent(sender, e);
            }
        }

        internal void RaiseOnKeyUpEvent(object sender, DDataComboEvents_KeyUpEvent e) {
            // Key notifications go to the Event-suffixed events, leaving the inherited key events
            // to the base control.
            if ((this.KeyUpEvent != null)) {
                KeyUpEvent(sender, e);
            }
        }

        internal void RaiseOnKeyPressEvent(object sender, DDataComboEvents_KeyPressEvent e) {
            // Forwards key-press data in the control's own argument type.
            if ((this.KeyPressEvent != null)) {
                KeyPressEvent(sender, e);
            }
        }

        internal void RaiseOnKeyDownEvent(object sender, DDataComboEvents_KeyDownEvent e) {
            // Forwards key-down data in the control's own argument type.
            if ((this.KeyDownEvent != null)) {
                KeyDownEvent(sender, e);
            }
        }

        internal void RaiseOnDblClick(object sender, DDataComboEvents_DblClickEvent e) {
            // Forwards the double-click notification with its argument object.
            if ((this.DblClick != null)) {
                DblClick(sender, e);
            }
        }

        internal void RaiseOnClickEvent(object sender, DDataComboEvents_ClickEvent e) {
            // Reaches ClickEvent, not the inherited Click.
            if ((this.ClickEvent != null)) {
                ClickEvent(sender, e);
            }
        }

        protected override void OnInPlaceActive() {
            // The base handling runs first, then the cached row source is applied. This covers
            // values set while the RowSource setter could not forward them, and it assigns again
            // even if the setter already forwarded the same value.
            base.OnInPlaceActive();
            if ((this.axRowSource != null)) {
                this.ocx.RowSource = ((msdatasrc.DataSource)(this.axRowSource));
            }
        }
    }
}
