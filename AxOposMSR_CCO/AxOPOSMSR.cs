/*
 * Hosts a COM magnetic card reader control inside a Windows Forms AxHost, so a form can read its
 * properties, call its methods and receive its events. AxHost builds the control from the class id
 * given to the base constructor. AttachInterfaces then stores the typed interface in ocx, and
 * CreateSink uses that interface to connect an event sink to the control's event interface. Every
 * property and public method checks ocx first and throws InvalidActiveXStateException while it is
 * null. Otherwise it forwards to the control and returns the control's result unchanged, with no
 * ordering or value checks of its own. The four internal Raise methods hand event arguments to
 * whatever handlers the application has subscribed.
 */
namespace AxOposMSR_CCO {
    using System;
    using System.ComponentModel;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    

    /// <summary>
    /// DefaultEvent makes DataEvent the event the designer wires up by default for this control,
    /// and DesignTimeVisible lets the host be placed on a form at design time. The class id in
    /// ClsidAttribute is the same string the constructor passes to AxHost, with braces added, so
    /// both must change together.
    /// </summary>
    [System.ComponentModel.DefaultEventAttribute("DataEvent")]
    [System.Windows.Forms.AxHost.ClsidAttribute("{ccb90122-b81e-11d2-ab74-0040054c3719}")]
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    public class AxOPOSMSR : System.Windows.Forms.AxHost {
        
        
        /// <summary>
        /// Typed interface to the hosted control, assigned in AttachInterfaces. It is null from
        /// construction until that assignment succeeds, and stays null if the cast there throws;
        /// while it is null, every property and public method throws InvalidActiveXStateException.
        /// </summary>
        private OposMSR_CCO.IOPOSMSR ocx;
        
        /// <summary>
        /// Sink object built in CreateSink with a reference to this host and passed to the
        /// connection point as the receiver of _IOPOSMSREvents calls. Keeping it in a field keeps
        /// it referenced for as long as the host is.
        /// </summary>
        private AxOPOSMSREventMulticaster eventMulticaster;
        
        /// <summary>
        /// Connection created in CreateSink and closed in DetachSink. It is null if CreateSink
        /// threw before assigning it; DetachSink's call on it then throws, and that exception is
        /// caught and dropped.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// Only hands the class id to AxHost; the control itself is created later by AxHost, not
        /// here. Right after construction ocx is null, so every member throws until AxHost has
        /// created the control and AttachInterfaces has run.
        /// </summary>
        public AxOPOSMSR() : 
                base("ccb90122-b81e-11d2-ab74-0040054c3719") {
        }
        
        /// <summary>
        /// Read-only int passed through from the control. Reading it before ocx is set throws
        /// InvalidActiveXStateException, naming the property with PropertyGet as the kind, instead
        /// of reaching COM.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(49)]
        public virtual int OpenResult {
            get {
                // Every wrapper member repeats this guard. It turns a call on a missing control
                // into a descriptive AxHost exception instead of a NullReferenceException from the
                // interface call.
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OpenResult", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The value comes straight from the COM interface. Any failure the interop call
                // reports is not caught here, so it reaches the caller as an exception.
                return this.ocx.OpenResult;
            }
        }
        
        /// <summary>
        /// Read-only string fetched from the control on each read. The wrapper caches nothing, so
        /// the text is whatever the control holds at that moment.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        public virtual string CheckHealthText {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CheckHealthText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CheckHealthText;
            }
        }
        
        /// <summary>
        /// Read-only bool from the control. The wrapper keeps no state of its own about claiming,
        /// so this getter and the return values of ClaimDevice and ReleaseDevice are the only
        /// signals visible here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool Claimed {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Claimed", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Claimed;
            }
        }
        
        /// <summary>
        /// Read/write bool. The setter forwards the value and the getter reads it back from the
        /// control, with no local copy, so the getter reports the control's value rather than the
        /// last value assigned through this wrapper.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        public virtual bool DataEventEnabled {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DataEventEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DataEventEnabled;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DataEventEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DataEventEnabled = value;
            }
        }
        
        /// <summary>
        /// Read/write bool. The setter is a property put on the control and returns nothing, so
        /// whether the change took effect can only be seen by reading the control afterwards, for
        /// example through this getter.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        public virtual bool DeviceEnabled {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeviceEnabled;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DeviceEnabled = value;
            }
        }
        
        /// <summary>
        /// Read/write bool forwarded as is. The Raise methods below never consult it, so any
        /// holding back of events happens inside the control, not in this wrapper.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        public virtual bool FreezeEvents {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FreezeEvents", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FreezeEvents;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FreezeEvents", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FreezeEvents = value;
            }
        }
        
        /// <summary>
        /// Read-only int read live from the control. Each read is a separate COM call, so two reads
        /// can differ if the control changes the value between them.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        public virtual int ResultCode {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResultCode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ResultCode;
            }
        }
        
        /// <summary>
        /// Read-only int, also read live and returned with no interpretation; mapping its numbers
        /// to meanings is left to the caller.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int ResultCodeExtended {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResultCodeExtended", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ResultCodeExtended;
            }
        }
        
        /// <summary>
        /// Exposed under the name CtlState but reads the control's State member; callers looking
        /// for State on this wrapper find it here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int CtlState {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.State;
            }
        }
        
        /// <summary>
        /// Read-only string from the control, forwarded unchanged on each read.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        public virtual string ControlObjectDescription {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ControlObjectDescription", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ControlObjectDescription;
            }
        }
        
        /// <summary>
        /// Read-only version, returned as the raw int from the control and not split into parts
        /// here.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        public virtual int ControlObjectVersion {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ControlObjectVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ControlObjectVersion;
            }
        }
        
        /// <summary>
        /// Read-only string from the control, passed through untouched.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        public virtual string ServiceObjectDescription {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ServiceObjectDescription", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ServiceObjectDescription;
            }
        }
        
        /// <summary>
        /// Read-only raw int. As with ControlObjectVersion, any decoding of the number is up to the
        /// caller.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int ServiceObjectVersion {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ServiceObjectVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ServiceObjectVersion;
            }
        }
        
        /// <summary>
        /// Read-only string from the control, read fresh on each access.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        public virtual string DeviceDescription {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceDescription", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeviceDescription;
            }
        }
        
        /// <summary>
        /// Read-only string from the control. It is not tied to the deviceName last passed to Open,
        /// because the wrapper stores no copy of that argument.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        public virtual string DeviceName {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeviceName;
            }
        }
        
        /// <summary>
        /// Read-only string of card data held by the control. The wrapper neither masks nor stores
        /// it, so each read fetches the control's current value.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(50)]
        public virtual string AccountNumber {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AccountNumber", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AccountNumber;
            }
        }
        
        /// <summary>
        /// Read-only bool capability flag from the control. Nothing in the wrapper checks it before
        /// other calls.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(51)]
        public virtual bool CapISO {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapISO", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapISO;
            }
        }
        
        /// <summary>
        /// Read-only bool capability flag, forwarded like CapISO with no local use.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(52)]
        public virtual bool CapJISOne {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapJISOne", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapJISOne;
            }
        }
        
        /// <summary>
        /// Read-only bool capability flag; no wrapper member reads it.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(53)]
        public virtual bool CapJISTwo {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapJISTwo", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapJISTwo;
            }
        }
        
        /// <summary>
        /// Read/write bool forwarded to the control. The wrapper does not link it to
        /// ParseDecodeData or ParseDecodedData, so any dependency between these settings lives in
        /// the control.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(54)]
        public virtual bool DecodeData {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DecodeData", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DecodeData;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DecodeData", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DecodeData = value;
            }
        }
        
        /// <summary>
        /// Read-only string returned exactly as the control supplies it. It is not parsed into a
        /// date type, so its format is whatever the control provides.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(56)]
        public virtual string ExpirationDate {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ExpirationDate", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ExpirationDate;
            }
        }
        
        /// <summary>
        /// Read-only string from the control's parsed card data, passed through with no trimming or
        /// null handling.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(57)]
        public virtual string FirstName {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FirstName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FirstName;
            }
        }
        
        /// <summary>
        /// Read-only string, forwarded like FirstName.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(58)]
        public virtual string MiddleInitial {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MiddleInitial", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MiddleInitial;
            }
        }
        
        /// <summary>
        /// Read/write bool bound to dispatch id 59. It is a separate member from ParseDecodedData
        /// at dispatch id 60, and the wrapper does not copy a value set on one into the other.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(59)]
        public virtual bool ParseDecodeData {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ParseDecodeData", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ParseDecodeData;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ParseDecodeData", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ParseDecodeData = value;
            }
        }
        
        /// <summary>
        /// Read/write bool at dispatch id 60, forwarded to its own interface property and
        /// independent of ParseDecodeData in this wrapper.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(60)]
        public virtual bool ParseDecodedData {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ParseDecodedData", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ParseDecodedData;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ParseDecodedData", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ParseDecodedData = value;
            }
        }
        
        /// <summary>
        /// Read-only string from the control, returned unchanged.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(61)]
        public virtual string ServiceCode {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ServiceCode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ServiceCode;
            }
        }
        
        /// <summary>
        /// Read-only string from the control's parsed name data.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(62)]
        public virtual string Suffix {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Suffix", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Suffix;
            }
        }
        
        /// <summary>
        /// Read-only string, forwarded like FirstName.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(63)]
        public virtual string Surname {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Surname", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Surname;
            }
        }
        
        /// <summary>
        /// Read-only string, forwarded untouched.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(64)]
        public virtual string Title {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Title", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Title;
            }
        }
        
        /// <summary>
        /// Read-only track string from the control. The wrapper does no conversion or splitting of
        /// the track text.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(65)]
        public virtual string Track1Data {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track1Data", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Track1Data;
            }
        }
        
        /// <summary>
        /// Read-only string. It is read separately from Track1Data, so a card read between the two
        /// calls could make them disagree.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(66)]
        public virtual string Track1DiscretionaryData {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track1DiscretionaryData", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Track1DiscretionaryData;
            }
        }
        
        /// <summary>
        /// Read-only track string, forwarded like Track1Data.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(67)]
        public virtual string Track2Data {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track2Data", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Track2Data;
            }
        }
        
        /// <summary>
        /// Read-only string, read separately from Track2Data.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(68)]
        public virtual string Track2DiscretionaryData {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track2DiscretionaryData", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Track2DiscretionaryData;
            }
        }
        
        /// <summary>
        /// Read-only track string from the control.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(69)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string Track3Data {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track3Data", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Track3Data;
            }
        }
        
        /// <summary>
        /// Read/write int forwarded unchecked. The wrapper does not validate its range or meaning,
        /// so any rejection of an unsupported value comes from the control.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(70)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int TracksToRead {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TracksToRead", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TracksToRead;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TracksToRead", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TracksToRead = value;
            }
        }
        
        /// <summary>
        /// Read/write bool forwarded to the control. Because designer serialization is hidden, a
        /// value chosen for it has to be assigned in code once the control exists.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        public virtual bool AutoDisable {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AutoDisable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AutoDisable;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AutoDisable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AutoDisable = value;
            }
        }
        
        /// <summary>
        /// Read/write int passed straight through, with no enum or range check in the wrapper.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        public virtual int BinaryConversion {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BinaryConversion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BinaryConversion;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BinaryConversion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BinaryConversion = value;
            }
        }
        
        /// <summary>
        /// Read-only int, read live from the control on each access.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int DataCount {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DataCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DataCount;
            }
        }
        
        /// <summary>
        /// Read/write int forwarded as is; no value is checked here.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(55)]
        public virtual int ErrorReportingType {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ErrorReportingType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ErrorReportingType;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ErrorReportingType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ErrorReportingType = value;
            }
        }
        
        /// <summary>
        /// Read-only int capability value from the control.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        public virtual int CapPowerReporting {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapPowerReporting", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapPowerReporting;
            }
        }
        
        /// <summary>
        /// Read/write int forwarded to the control. No wrapper member reads it back or compares it
        /// with CapPowerReporting.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        public virtual int PowerNotify {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PowerNotify", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PowerNotify;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PowerNotify", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PowerNotify = value;
            }
        }
        
        /// <summary>
        /// Read-only int read live from the control.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int PowerState {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PowerState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PowerState;
            }
        }
        
        /// <summary>
        /// Read-only bool capability flag. TransmitSentinels can be set without this being checked
        /// first.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(71)]
        public virtual bool CapTransmitSentinels {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapTransmitSentinels", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapTransmitSentinels;
            }
        }
        
        /// <summary>
        /// Read-only track string, forwarded like the other track properties.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(72)]
        public virtual string Track4Data {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track4Data", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Track4Data;
            }
        }
        
        /// <summary>
        /// Read/write bool forwarded unchecked against CapTransmitSentinels.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(73)]
        public virtual bool TransmitSentinels {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TransmitSentinels", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TransmitSentinels;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TransmitSentinels", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TransmitSentinels = value;
            }
        }
        
        /// <summary>
        /// Read-only bool capability flag. The statistics methods below call the control without
        /// consulting it.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(39)]
        public virtual bool CapStatisticsReporting {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapStatisticsReporting", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapStatisticsReporting;
            }
        }
        
        /// <summary>
        /// Read-only bool; UpdateStatistics and ResetStatistics do not check it before calling.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(40)]
        public virtual bool CapUpdateStatistics {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapUpdateStatistics", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapUpdateStatistics;
            }
        }
        
        /// <summary>
        /// Read-only bool; CompareFirmwareVersion calls the control without consulting it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(44)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool CapCompareFirmwareVersion {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapCompareFirmwareVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapCompareFirmwareVersion;
            }
        }
        
        /// <summary>
        /// Read-only bool; UpdateFirmware does not check it before forwarding.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(45)]
        public virtual bool CapUpdateFirmware {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapUpdateFirmware", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapUpdateFirmware;
            }
        }
        
        /// <summary>
        /// Read-only int capability value from the control.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(74)]
        public virtual int CapWritableTracks {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapWritableTracks", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapWritableTracks;
            }
        }
        
        /// <summary>
        /// Read-only int. WriteTracks does not measure its data against this limit.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(75)]
        public virtual int EncodingMaxLength {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EncodingMaxLength", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.EncodingMaxLength;
            }
        }
        
        /// <summary>
        /// Read/write int forwarded unchecked. WriteTracks does not read it, so the track selection
        /// and the data passed there must be kept consistent by the caller.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(76)]
        public virtual int TracksToWrite {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TracksToWrite", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TracksToWrite;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TracksToWrite", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TracksToWrite = value;
            }
        }
        
        /// <summary>
        /// Read-only string from the control, returned unchanged.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(77)]
        public virtual string AdditionalSecurityInformation {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AdditionalSecurityInformation", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AdditionalSecurityInformation;
            }
        }
        
        /// <summary>
        /// Read-only, and unlike most Cap members it is a string, returned exactly as the control
        /// supplies it.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(78)]
        public virtual string CapCardAuthentication {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapCardAuthentication", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapCardAuthentication;
            }
        }
        
        /// <summary>
        /// Read-only int capability value from the control.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(79)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int CapDataEncryption {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapDataEncryption", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapDataEncryption;
            }
        }
        
        /// <summary>
        /// Read-only int capability value from the control.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(80)]
        public virtual int CapDeviceAuthentication {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapDeviceAuthentication", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapDeviceAuthentication;
            }
        }
        
        /// <summary>
        /// Read-only bool capability flag from the control.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(81)]
        public virtual bool CapTrackDataMasking {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapTrackDataMasking", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapTrackDataMasking;
            }
        }
        
        /// <summary>
        /// Read-only string. It is read separately from CardAuthenticationDataLength, and the
        /// wrapper never compares the two.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(82)]
        public virtual string CardAuthenticationData {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CardAuthenticationData", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CardAuthenticationData;
            }
        }
        
        /// <summary>
        /// Read-only int from its own property read; it is not computed from the
        /// CardAuthenticationData string here.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(83)]
        public virtual int CardAuthenticationDataLength {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CardAuthenticationDataLength", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CardAuthenticationDataLength;
            }
        }
        
        /// <summary>
        /// Read-only string. Values for the names it holds are fetched one at a time through
        /// RetrieveCardProperty.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(84)]
        public virtual string CardPropertyList {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CardPropertyList", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CardPropertyList;
            }
        }
        
        /// <summary>
        /// Read-only string from the control.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(85)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string CardType {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CardType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CardType;
            }
        }
        
        /// <summary>
        /// Read-only string from the control, forwarded unchanged.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(86)]
        public virtual string CardTypeList {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CardTypeList", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CardTypeList;
            }
        }
        
        /// <summary>
        /// Read/write int forwarded as is; no check against CapDataEncryption is made here.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(87)]
        public virtual int DataEncryptionAlgorithm {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DataEncryptionAlgorithm", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DataEncryptionAlgorithm;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DataEncryptionAlgorithm", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DataEncryptionAlgorithm = value;
            }
        }
        
        /// <summary>
        /// Read-only bool from the control. It is not updated by the wrapper when
        /// AuthenticateDevice or DeauthenticateDevice return.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(88)]
        public virtual bool DeviceAuthenticated {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceAuthenticated", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeviceAuthenticated;
            }
        }
        
        /// <summary>
        /// Read-only int from the control.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(89)]
        public virtual int DeviceAuthenticationProtocol {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceAuthenticationProtocol", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeviceAuthenticationProtocol;
            }
        }
        
        /// <summary>
        /// Read-only string from the control. Its length is reported separately by
        /// Track1EncryptedDataLength.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(110)]
        public virtual string Track1EncryptedData {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track1EncryptedData", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Track1EncryptedData;
            }
        }
        
        /// <summary>
        /// Read-only int from its own property read, not derived from the Track1EncryptedData
        /// string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(111)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int Track1EncryptedDataLength {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track1EncryptedDataLength", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Track1EncryptedDataLength;
            }
        }
        
        /// <summary>
        /// Read-only string, paired with Track2EncryptedDataLength.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(112)]
        public virtual string Track2EncryptedData {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track2EncryptedData", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Track2EncryptedData;
            }
        }
        
        /// <summary>
        /// Read-only int read independently of Track2EncryptedData.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(113)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int Track2EncryptedDataLength {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track2EncryptedDataLength", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Track2EncryptedDataLength;
            }
        }
        
        /// <summary>
        /// Read-only string, paired with Track3EncryptedDataLength.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(114)]
        public virtual string Track3EncryptedData {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track3EncryptedData", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Track3EncryptedData;
            }
        }
        
        /// <summary>
        /// Read-only int read independently of Track3EncryptedData.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(115)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int Track3EncryptedDataLength {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track3EncryptedDataLength", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Track3EncryptedDataLength;
            }
        }
        
        /// <summary>
        /// Read-only string, paired with Track4EncryptedDataLength.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(116)]
        public virtual string Track4EncryptedData {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track4EncryptedData", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Track4EncryptedData;
            }
        }
        
        /// <summary>
        /// Read-only int read independently of Track4EncryptedData.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(117)]
        public virtual int Track4EncryptedDataLength {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track4EncryptedDataLength", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Track4EncryptedDataLength;
            }
        }
        
        /// <summary>
        /// Read/write string. The setter passes the string unchecked, so it is not validated
        /// against CardTypeList here.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(118)]
        public virtual string WriteCardType {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("WriteCardType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.WriteCardType;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("WriteCardType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.WriteCardType = value;
            }
        }
        
        /// <summary>
        /// Invoked by RaiseOnStatusUpdateEvent. Handlers run synchronously on whichever thread
        /// calls that method.
        /// </summary>
        public event _IOPOSMSREvents_StatusUpdateEventEventHandler StatusUpdateEvent;
        
        /// <summary>
        /// Invoked by RaiseOnErrorEvent. Handlers receive the argument object unchanged.
        /// </summary>
        public event _IOPOSMSREvents_ErrorEventEventHandler ErrorEvent;
        
        /// <summary>
        /// Invoked by RaiseOnDirectIOEvent, on the calling thread.
        /// </summary>
        public event _IOPOSMSREvents_DirectIOEventEventHandler DirectIOEvent;
        
        /// <summary>
        /// Invoked by RaiseOnDataEvent. It is the class's default event for the designer.
        /// </summary>
        public event _IOPOSMSREvents_DataEventEventHandler DataEvent;
        
        /// <summary>
        /// Forwards both strings and returns the control's int unchanged. There are no null or
        /// empty checks on key or keyName.
        /// </summary>
        public virtual int UpdateKey(string key, string keyName) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UpdateKey", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.UpdateKey(key, keyName);
        }
        
        /// <summary>
        /// The ref parameter both sends the caller's string and lets the control write a new string
        /// back into the caller's variable.
        /// </summary>
        public virtual int RetrieveDeviceAuthenticationData(ref string pChallenge) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RetrieveDeviceAuthenticationData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RetrieveDeviceAuthenticationData(ref pChallenge);
        }
        
        /// <summary>
        /// The public signature takes pValue by ref, but the interface call uses out. The string
        /// the caller passes in is therefore not sent to the control, and pValue ends up holding
        /// whatever the control returns. C# still requires the caller to initialize a ref argument,
        /// even though its value is ignored.
        /// </summary>
        public virtual int RetrieveCardProperty(string name, ref string pValue) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RetrieveCardProperty", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RetrieveCardProperty(name, out pValue);
        }
        
        /// <summary>
        /// Forwards the response string and returns the control's int. DeviceAuthenticated is not
        /// touched by the wrapper.
        /// </summary>
        public virtual int DeauthenticateDevice(string response) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeauthenticateDevice", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DeauthenticateDevice(response);
        }
        
        /// <summary>
        /// Forwards the response string unchanged and returns the control's int result.
        /// </summary>
        public virtual int AuthenticateDevice(string response) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AuthenticateDevice", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AuthenticateDevice(response);
        }
        
        /// <summary>
        /// data is typed object and handed on untouched, so its shape must match what the control
        /// accepts. The wrapper does not check it against TracksToWrite or EncodingMaxLength, and
        /// passes timeout through as given.
        /// </summary>
        public virtual int WriteTracks(object data, int timeout) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("WriteTracks", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.WriteTracks(data, timeout);
        }
        
        /// <summary>
        /// Forwards to the control and returns its int. No cached values exist in the wrapper, so
        /// nothing local needs clearing.
        /// </summary>
        public virtual int ClearInputProperties() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ClearInputProperties", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ClearInputProperties();
        }
        
        /// <summary>
        /// Passes the file name through without checking CapUpdateFirmware or whether the file
        /// exists, and returns the control's int.
        /// </summary>
        public virtual int UpdateFirmware(string firmwareFileName) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UpdateFirmware", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.UpdateFirmware(firmwareFileName);
        }
        
        /// <summary>
        /// pResult is assigned from the control's out value. It is left unassigned only when the
        /// method exits by exception, for example from the ocx null check.
        /// </summary>
        public virtual int CompareFirmwareVersion(string firmwareFileName, out int pResult) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CompareFirmwareVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CompareFirmwareVersion(firmwareFileName, out pResult);
        }
        
        /// <summary>
        /// Forwards the statistics string and returns the control's int; CapUpdateStatistics is not
        /// consulted.
        /// </summary>
        public virtual int UpdateStatistics(string statisticsBuffer) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UpdateStatistics", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.UpdateStatistics(statisticsBuffer);
        }
        
        /// <summary>
        /// The ref buffer is both sent and overwritten with the string the control writes back.
        /// </summary>
        public virtual int RetrieveStatistics(ref string pStatisticsBuffer) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RetrieveStatistics", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RetrieveStatistics(ref pStatisticsBuffer);
        }
        
        /// <summary>
        /// Forwards the string unchanged and returns the control's int result.
        /// </summary>
        public virtual int ResetStatistics(string statisticsBuffer) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResetStatistics", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ResetStatistics(statisticsBuffer);
        }
        
        /// <summary>
        /// Returns the control's int. The wrapper keeps no claim flag, so Claimed must be read to
        /// see the outcome.
        /// </summary>
        public virtual int ReleaseDevice() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ReleaseDevice", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ReleaseDevice();
        }
        
        /// <summary>
        /// Forwards deviceName and returns the control's int. The wrapper does not record which
        /// device was opened.
        /// </summary>
        public virtual int Open(string deviceName) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Open", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Open(deviceName);
        }
        
        /// <summary>
        /// Both pData and pString are ref, so the control can read the caller's values and replace
        /// them; command is passed by value.
        /// </summary>
        public virtual int DirectIO(int command, ref int pData, ref string pString) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DirectIO", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DirectIO(command, ref pData, ref pString);
        }
        
        /// <summary>
        /// Forwards to the control only. It does not disconnect the event sink, which remains
        /// connected until DetachSink runs.
        /// </summary>
        public virtual int Close() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Close", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Close();
        }
        
        /// <summary>
        /// Forwards to the control and returns its int, with no local buffers to clear.
        /// </summary>
        public virtual int ClearInput() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ClearInput", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ClearInput();
        }
        
        /// <summary>
        /// timeout is passed unchanged. The wrapper does not require Open to have been called
        /// first; any ordering rule is enforced by the control.
        /// </summary>
        public virtual int ClaimDevice(int timeout) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ClaimDevice", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ClaimDevice(timeout);
        }
        
        /// <summary>
        /// level is forwarded as is and the int result returned; CheckHealthText can then be read
        /// from the control.
        /// </summary>
        public virtual int CheckHealth(int level) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CheckHealth", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CheckHealth(level);
        }
        
        /// <summary>
        /// Forwards to the control's SOProcessID and returns its int unchanged.
        /// </summary>
        public virtual int SOProcessID() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SOProcessID", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SOProcessID();
        }
        
        /// <summary>
        /// A void forward: the control's member returns nothing, so this wrapper has no result to
        /// pass back.
        /// </summary>
        public virtual void SOStatusUpdate(int data) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SOStatusUpdate", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SOStatusUpdate(data);
        }
        
        /// <summary>
        /// Forwards outputID to the control's member of the same name; returns nothing.
        /// </summary>
        public virtual void SOOutputCompleteDummy(int outputID) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SOOutputCompleteDummy", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SOOutputCompleteDummy(outputID);
        }
        
        /// <summary>
        /// The three codes go in by value. pErrorResponse is ref, so the control can read the
        /// caller's value and write a new one back into it.
        /// </summary>
        public virtual void SOError(int resultCode, int resultCodeExtended, int errorLocus, ref int pErrorResponse) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SOError", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SOError(resultCode, resultCodeExtended, errorLocus, ref pErrorResponse);
        }
        
        /// <summary>
        /// pData and pString are ref, so values written by the control are visible to the caller
        /// after the call.
        /// </summary>
        public virtual void SODirectIO(int eventNumber, ref int pData, ref string pString) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SODirectIO", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SODirectIO(eventNumber, ref pData, ref pString);
        }
        
        /// <summary>
        /// Forwards status to the control and returns nothing.
        /// </summary>
        public virtual void SOData(int status) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SOData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SOData(status);
        }
        
        /// <summary>
        /// On Windows AxHost creates the COM control as usual. Where no COM runs, the reader's
        /// stand-in takes its place: ocx is set to it, and the multicaster is handed to it as its
        /// event sink instead of a connection point.
        /// </summary>
        protected override void CreateHandle() {
            if ((System.Environment.OSVersion.Platform == System.PlatformID.Win32NT)) {
                base.CreateHandle();
                return;
            }
            if ((this.ocx == null)) {
                OposMSR_CCO.OPOSMSRClass control = new OposMSR_CCO.OPOSMSRClass();
                this.eventMulticaster = new AxOPOSMSREventMulticaster(this);
                control.Advise(this.eventMulticaster);
                this.ocx = control;
            }
        }
        
        /// <summary>
        /// AxHost override that connects events. It relies on ocx already being set by
        /// AttachInterfaces, since the connection is made on that interface. Any exception is
        /// caught and dropped, leaving cookie unset and no events arriving through this host, with
        /// no error surfaced.
        /// </summary>
        protected override void CreateSink() {
            try {
                this.eventMulticaster = new AxOPOSMSREventMulticaster(this);
                // The multicaster is created before this line, so if building the connection fails
                // it exists but stays unconnected.
                this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(OposMSR_CCO._IOPOSMSREvents));
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>
        /// AxHost override that ends the event connection. If CreateSink failed, cookie is null and
        /// the call throws. That exception, like any failure from Disconnect, is caught and
        /// dropped.
        /// </summary>
        protected override void DetachSink() {
            try {
                this.cookie.Disconnect();
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>
        /// AxHost override that fetches the created control through GetOcx and casts it to the
        /// typed interface. If the cast throws, the exception is swallowed and ocx keeps its
        /// previous value, null on first attach, so later members throw
        /// InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                this.ocx = ((OposMSR_CCO.IOPOSMSR)(this.GetOcx()));
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>
        /// Passes sender and arguments on unchanged. With no subscribers the call does nothing, so
        /// an unhandled event is dropped without error.
        /// </summary>
        internal void RaiseOnStatusUpdateEvent(object sender, _IOPOSMSREvents_StatusUpdateEventEvent e) {
            if ((this.StatusUpdateEvent != null)) {
                this.StatusUpdateEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Same pattern as RaiseOnStatusUpdateEvent, for ErrorEvent. Handlers run synchronously
        /// before this method returns.
        /// </summary>
        internal void RaiseOnErrorEvent(object sender, _IOPOSMSREvents_ErrorEventEvent e) {
            if ((this.ErrorEvent != null)) {
                this.ErrorEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Forwards to DirectIOEvent subscribers, or does nothing when there are none.
        /// </summary>
        internal void RaiseOnDirectIOEvent(object sender, _IOPOSMSREvents_DirectIOEventEvent e) {
            if ((this.DirectIOEvent != null)) {
                this.DirectIOEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Forwards to DataEvent subscribers. Being internal, it can only be called from code in
        /// this assembly.
        /// </summary>
        internal void RaiseOnDataEvent(object sender, _IOPOSMSREvents_DataEventEvent e) {
            if ((this.DataEvent != null)) {
                this.DataEvent(sender, e);
            }
        }
    }
}
