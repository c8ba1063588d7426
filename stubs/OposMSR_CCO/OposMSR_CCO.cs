/*
 * STAND-IN for the OPOS magnetic stripe reader's COM control (OposMSR_CCO), a device driver that
 * cannot be had here. It follows the OPOS states (closed, open, claimed, enabled) and result
 * codes. Open knows only the device names listed, comma-separated, in the environment variable
 * OPOS_MSR_DEVICES. Each line read from standard input is one card swipe, its tracks separated by
 * '|' (track1|track2|track3|track4); an open, claimed and enabled device with DataEventEnabled
 * takes the tracks, turns DataEventEnabled off, as a reader does, and raises DataEvent on the
 * thread that opened it.
 */
namespace OposMSR_CCO
{
    using System;
    using System.Collections.Generic;
    using System.Threading;

    public interface IOPOSMSR
    {
        int OpenResult { get; }
        string CheckHealthText { get; }
        bool Claimed { get; }
        bool DataEventEnabled { get; set; }
        bool DeviceEnabled { get; set; }
        bool FreezeEvents { get; set; }
        int ResultCode { get; }
        int ResultCodeExtended { get; }
        int State { get; }
        string ControlObjectDescription { get; }
        int ControlObjectVersion { get; }
        string ServiceObjectDescription { get; }
        int ServiceObjectVersion { get; }
        string DeviceDescription { get; }
        string DeviceName { get; }
        string AccountNumber { get; }
        bool CapISO { get; }
        bool CapJISOne { get; }
        bool CapJISTwo { get; }
        bool DecodeData { get; set; }
        string ExpirationDate { get; }
        string FirstName { get; }
        string MiddleInitial { get; }
        bool ParseDecodeData { get; set; }
        bool ParseDecodedData { get; set; }
        string ServiceCode { get; }
        string Suffix { get; }
        string Surname { get; }
        string Title { get; }
        string Track1Data { get; }
        string Track1DiscretionaryData { get; }
        string Track2Data { get; }
        string Track2DiscretionaryData { get; }
        string Track3Data { get; }
        int TracksToRead { get; set; }
        bool AutoDisable { get; set; }
        int BinaryConversion { get; set; }
        int DataCount { get; }
        int ErrorReportingType { get; set; }
        int CapPowerReporting { get; }
        int PowerNotify { get; set; }
        int PowerState { get; }
        bool CapTransmitSentinels { get; }
        string Track4Data { get; }
        bool TransmitSentinels { get; set; }
        bool CapStatisticsReporting { get; }
        bool CapUpdateStatistics { get; }
        bool CapCompareFirmwareVersion { get; }
        bool CapUpdateFirmware { get; }
        int CapWritableTracks { get; }
        int EncodingMaxLength { get; }
        int TracksToWrite { get; set; }
        string AdditionalSecurityInformation { get; }
        string CapCardAuthentication { get; }
        int CapDataEncryption { get; }
        int CapDeviceAuthentication { get; }
        bool CapTrackDataMasking { get; }
        string CardAuthenticationData { get; }
        int CardAuthenticationDataLength { get; }
        string CardPropertyList { get; }
        string CardType { get; }
        string CardTypeList { get; }
        int DataEncryptionAlgorithm { get; set; }
        bool DeviceAuthenticated { get; }
        int DeviceAuthenticationProtocol { get; }
        string Track1EncryptedData { get; }
        int Track1EncryptedDataLength { get; }
        string Track2EncryptedData { get; }
        int Track2EncryptedDataLength { get; }
        string Track3EncryptedData { get; }
        int Track3EncryptedDataLength { get; }
        string Track4EncryptedData { get; }
        int Track4EncryptedDataLength { get; }
        string WriteCardType { get; set; }
        int UpdateKey(string key, string keyName);
        int RetrieveDeviceAuthenticationData(ref string pChallenge);
        int RetrieveCardProperty(string name, out string pValue);
        int DeauthenticateDevice(string response);
        int AuthenticateDevice(string response);
        int WriteTracks(object data, int timeout);
        int ClearInputProperties();
        int UpdateFirmware(string firmwareFileName);
        int CompareFirmwareVersion(string firmwareFileName, out int pResult);
        int UpdateStatistics(string statisticsBuffer);
        int RetrieveStatistics(ref string pStatisticsBuffer);
        int ResetStatistics(string statisticsBuffer);
        int ReleaseDevice();
        int Open(string deviceName);
        int DirectIO(int command, ref int pData, ref string pString);
        int Close();
        int ClearInput();
        int ClaimDevice(int timeout);
        int CheckHealth(int level);
        int SOProcessID();
        void SOStatusUpdate(int data);
        void SOOutputCompleteDummy(int outputID);
        void SOError(int resultCode, int resultCodeExtended, int errorLocus, ref int pErrorResponse);
        void SODirectIO(int eventNumber, ref int pData, ref string pString);
        void SOData(int status);
    }

    public interface _IOPOSMSREvents
    {
        void StatusUpdateEvent(int data);
        void ErrorEvent(int resultCode, int resultCodeExtended, int errorLocus, ref int pErrorResponse);
        void DirectIOEvent(int eventNumber, ref int pData, ref string pString);
        void DataEvent(int status);
    }

    /// <summary>The stand-in device: one instance for each hosting control.</summary>
    public class OPOSMSRClass : IOPOSMSR
    {
        // OPOS result codes and states.
        const int Success = 0, Closed = 101, NotClaimed = 103, Disabled = 105, Illegal = 106, NoExist = 109;
        const int StateClosed = 1, StateIdle = 2;

        static readonly List<OPOSMSRClass> openDevices = new List<OPOSMSRClass>();
        static Thread inputReader;

        _IOPOSMSREvents sink;
        SynchronizationContext openingContext;
        bool open, claimed, enabled, dataEventEnabled;
        int resultCode, openResult;
        string deviceName = "";
        string[] tracks = { "", "", "", "" };

        /// <summary>Takes the sink that receives this device's events.</summary>
        public void Advise(_IOPOSMSREvents eventSink)
        {
            sink = eventSink;
        }

        /// <summary>One card swipe, as a line of '|'-separated tracks, read by every open device.</summary>
        public static void Swipe(string line)
        {
            string[] read = (line + "|||").Split('|');
            OPOSMSRClass[] devices;
            lock (openDevices) devices = openDevices.ToArray();
            foreach (OPOSMSRClass device in devices)
            {
                if (device.claimed && device.enabled && device.dataEventEnabled)
                {
                    SendOrPostCallback deliver = _ => device.Deliver(read);
                    if (device.openingContext != null) device.openingContext.Send(deliver, null);
                    else deliver(null);
                }
            }
        }

        static void ReadInput()
        {
            string line;
            while ((line = Console.In.ReadLine()) != null) Swipe(line);
        }

        void Deliver(string[] read)
        {
            Array.Copy(read, tracks, 4);
            int status = 0;
            for (int i = 0; i < 4; i++) status |= Math.Min(tracks[i].Length, 255) << (8 * i);
            dataEventEnabled = false;
            SOData(status);
        }

        int Result(int code)
        {
            return resultCode = code;
        }

        /// <summary>The code for an operation that needs the device open, claimed and, when asked, enabled.</summary>
        int Check(bool needEnabled)
        {
            return Result(!open ? Closed : !claimed ? NotClaimed : needEnabled && !enabled ? Disabled : Success);
        }

        public int Open(string deviceName)
        {
            if (open) return Result(Illegal);
            string[] known = (Environment.GetEnvironmentVariable("OPOS_MSR_DEVICES") ?? "").Split(',');
            if (string.IsNullOrEmpty(deviceName) || Array.IndexOf(known, deviceName) < 0) return openResult = Result(NoExist);
            this.deviceName = deviceName;
            openingContext = SynchronizationContext.Current;
            open = true;
            lock (openDevices)
            {
                openDevices.Add(this);
                if (inputReader == null)
                {
                    inputReader = new Thread(ReadInput) { IsBackground = true };
                    inputReader.Start();
                }
            }
            return openResult = Result(Success);
        }

        public int ClaimDevice(int timeout)
        {
            if (!open) return Result(Closed);
            // ClaimDevice ignores its timeout and never looks at other instances, so two controls
            // can claim one device at once; in OPOS a device claimed by another control is not
            // given, and the call fails once the timeout has passed.
            claimed = true;
            return Result(Success);
        }

        public int ReleaseDevice()
        {
            if (Check(false) != Success) return resultCode;
            claimed = enabled = false;
            return Result(Success);
        }

        public int Close()
        {
            if (!open) return Result(Closed);
            open = claimed = enabled = dataEventEnabled = false;
            lock (openDevices) openDevices.Remove(this);
            return Result(Success);
        }

        public bool DeviceEnabled
        {
            get { return enabled; }
            set { if (Check(false) == Success) enabled = value; }
        }

        public bool DataEventEnabled
        {
            get { return dataEventEnabled; }
            set { if (Result(open ? Success : Closed) == Success) dataEventEnabled = value; }
        }

        public bool Claimed { get { return claimed; } }
        public int State { get { return open ? StateIdle : StateClosed; } }
        public int ResultCode { get { return resultCode; } }
        public int ResultCodeExtended { get { return 0; } }
        public int OpenResult { get { return openResult; } }
        public string DeviceName { get { return open ? deviceName : ""; } }
        public string DeviceDescription { get { return open ? deviceName : ""; } }
        public string CheckHealthText { get { return ""; } }
        public string ControlObjectDescription { get { return "OPOS MSR stand-in"; } }
        public int ControlObjectVersion { get { return 1000000; } }
        public string ServiceObjectDescription { get { return open ? "OPOS MSR stand-in" : ""; } }
        public int ServiceObjectVersion { get { return open ? 1000000 : 0; } }
        public string Track1Data { get { return tracks[0]; } }
        public string Track2Data { get { return tracks[1]; } }
        public string Track3Data { get { return tracks[2]; } }
        public string Track4Data { get { return tracks[3]; } }
        public int DataCount { get { return 0; } }
        public int PowerState { get { return 2000; } }

        // Decoded fields, discretionary data, encryption and authentication: this reader gives none.
        public string AccountNumber { get { return ""; } }
        public string ExpirationDate { get { return ""; } }
        public string FirstName { get { return ""; } }
        public string MiddleInitial { get { return ""; } }
        public string ServiceCode { get { return ""; } }
        public string Suffix { get { return ""; } }
        public string Surname { get { return ""; } }
        public string Title { get { return ""; } }
        public string Track1DiscretionaryData { get { return ""; } }
        public string Track2DiscretionaryData { get { return ""; } }
        public string AdditionalSecurityInformation { get { return ""; } }
        public string CapCardAuthentication { get { return ""; } }
        public string CardAuthenticationData { get { return ""; } }
        public int CardAuthenticationDataLength { get { return 0; } }
        public string CardPropertyList { get { return ""; } }
        public string CardType { get { return ""; } }
        public string CardTypeList { get { return ""; } }
        public bool DeviceAuthenticated { get { return false; } }
        public int DeviceAuthenticationProtocol { get { return 0; } }
        public string Track1EncryptedData { get { return ""; } }
        public int Track1EncryptedDataLength { get { return 0; } }
        public string Track2EncryptedData { get { return ""; } }
        public int Track2EncryptedDataLength { get { return 0; } }
        public string Track3EncryptedData { get { return ""; } }
        public int Track3EncryptedDataLength { get { return 0; } }
        public string Track4EncryptedData { get { return ""; } }
        public int Track4EncryptedDataLength { get { return 0; } }

        // Capabilities: reads all four tracks, writes none.
        public bool CapISO { get { return true; } }
        public bool CapJISOne { get { return false; } }
        public bool CapJISTwo { get { return false; } }
        public int CapPowerReporting { get { return 0; } }
        public bool CapTransmitSentinels { get { return false; } }
        public bool CapStatisticsReporting { get { return false; } }
        public bool CapUpdateStatistics { get { return false; } }
        public bool CapCompareFirmwareVersion { get { return false; } }
        public bool CapUpdateFirmware { get { return false; } }
        public int CapWritableTracks { get { return 0; } }
        public int EncodingMaxLength { get { return 0; } }
        public int CapDataEncryption { get { return 1; } }
        public int CapDeviceAuthentication { get { return 0; } }
        public bool CapTrackDataMasking { get { return false; } }

        // Settings kept as given.
        public bool FreezeEvents { get; set; }
        /// <summary>
        /// DecodeData and ParseDecodeData change nothing in this stub: the track data stays as
        /// read, and AccountNumber, Surname and the other decoded fields stay empty, whereas OPOS
        /// fills those fields from the decoded tracks.
        /// </summary>
        public bool DecodeData { get; set; }
        public bool ParseDecodeData { get; set; }
        public bool ParseDecodedData { get; set; }
        /// <summary>
        /// TracksToRead is ignored in this stub: Deliver always stores all four tracks from a
        /// swipe, whereas OPOS fills only the tracks this value selects.
        /// </summary>
        public int TracksToRead { get; set; } = 15;
        /// <summary>
        /// AutoDisable is only stored: Deliver turns off DataEventEnabled but leaves DeviceEnabled
        /// on, whereas OPOS sets DeviceEnabled to false after each data read when AutoDisable is
        /// true.
        /// </summary>
        public bool AutoDisable { get; set; }
        public int BinaryConversion { get; set; }
        public int ErrorReportingType { get; set; }
        public int PowerNotify { get; set; }
        public bool TransmitSentinels { get; set; }
        public int TracksToWrite { get; set; }
        public int DataEncryptionAlgorithm { get; set; } = 1;
        public string WriteCardType { get; set; } = "";

        public int ClearInput()
        {
            return Check(false);
        }

        public int ClearInputProperties()
        {
            if (Result(open ? Success : Closed) == Success) tracks = new[] { "", "", "", "" };
            return resultCode;
        }

        public int CheckHealth(int level)
        {
            // CheckHealth runs no test and leaves CheckHealthText empty, whereas in OPOS
            // CheckHealthText holds the result of the last health check.
            return Check(true);
        }

        public int RetrieveCardProperty(string name, out string pValue)
        {
            pValue = "";
            return Result(open ? Illegal : Closed);
        }

        public int CompareFirmwareVersion(string firmwareFileName, out int pResult)
        {
            pResult = 0;
            return Unsupported();
        }

        public int DirectIO(int command, ref int pData, ref string pString) { return Unsupported(); }
        public int UpdateKey(string key, string keyName) { return Unsupported(); }
        public int RetrieveDeviceAuthenticationData(ref string pChallenge) { return Unsupported(); }
        public int DeauthenticateDevice(string response) { return Unsupported(); }
        public int AuthenticateDevice(string response) { return Unsupported(); }
        public int WriteTracks(object data, int timeout) { return Unsupported(); }
        public int UpdateFirmware(string firmwareFileName) { return Unsupported(); }
        public int UpdateStatistics(string statisticsBuffer) { return Unsupported(); }
        public int RetrieveStatistics(ref string pStatisticsBuffer) { return Unsupported(); }
        public int ResetStatistics(string statisticsBuffer) { return Unsupported(); }

        /// <summary>What the capabilities above leave out: illegal once the device may be used.</summary>
        int Unsupported()
        {
            return Check(true) == Success ? Result(Illegal) : resultCode;
        }

        // The service object's side: each call raises the matching event on the sink.
        public int SOProcessID() { return System.Diagnostics.Process.GetCurrentProcess().Id; }
        public void SOOutputCompleteDummy(int outputID) { }
        public void SOStatusUpdate(int data) { if (sink != null) sink.StatusUpdateEvent(data); }
        public void SOData(int status) { if (sink != null) sink.DataEvent(status); }

        public void SOError(int resultCode, int resultCodeExtended, int errorLocus, ref int pErrorResponse)
        {
            if (sink != null) sink.ErrorEvent(resultCode, resultCodeExtended, errorLocus, ref pErrorResponse);
        }

        public void SODirectIO(int eventNumber, ref int pData, ref string pString)
        {
            if (sink != null) sink.DirectIOEvent(eventNumber, ref pData, ref pString);
        }
    }
}
