/*
 * Forwards the card reader's COM event callbacks to the hosting control: the multicaster wraps
 * each callback's arguments in a small event object and passes it, with the parent control as
 * sender, to that control's matching raise method. Status and data callbacks only report. Error
 * and direct-I/O callbacks take some arguments by reference: after raising, they copy the event
 * object's fields back, so whatever the handlers left there reaches the device. The delegates give
 * handler signatures for each argument type.
 */
namespace AxOposMSR_CCO
{
    using System.Windows.Forms;

    public class _IOPOSMSREvents_StatusUpdateEventEvent
    {
        public int data;

        public _IOPOSMSREvents_StatusUpdateEventEvent(int data)
        {
            this.data = data;
        }
    }

    public class _IOPOSMSREvents_ErrorEventEvent
    {
        public int resultCode;
        public int resultCodeExtended;
        public int errorLocus;
        /// <summary>
        /// Public and writable so a handler can choose the error response, which ErrorEvent reads
        /// back after raising.
        /// </summary>
        public int pErrorResponse;

        public _IOPOSMSREvents_ErrorEventEvent(int resultCode, int resultCodeExtended, int errorLocus, int pErrorResponse)
        {
            this.resultCode = resultCode;
            this.resultCodeExtended = resultCodeExtended;
            this.errorLocus = errorLocus;
            this.pErrorResponse = pErrorResponse;
        }
    }

    public class _IOPOSMSREvents_DirectIOEventEvent
    {
        public int eventNumber;
        public int pData;
        public string pString;

        public _IOPOSMSREvents_DirectIOEventEvent(int eventNumber, int pData, string pString)
        {
            this.eventNumber = eventNumber;
            this.pData = pData;
            this.pString = pString;
        }
    }

    public class _IOPOSMSREvents_DataEventEvent
    {
        public int status;

        public _IOPOSMSREvents_DataEventEvent(int status)
        {
            this.status = status;
        }
    }

    public class AxOPOSMSREventMulticaster : OposMSR_CCO._IOPOSMSREvents
    {
        /// <summary>
        /// Set once by the constructor; each callback passes this control as both the raise target
        /// and the sender.
        /// </summary>
        AxOPOSMSR parent;

        public AxOPOSMSREventMulticaster(AxOPOSMSR parent)
        {
            this.parent = parent;
        }

        public virtual void StatusUpdateEvent(int data)
        {
            _IOPOSMSREvents_StatusUpdateEventEvent e = new _IOPOSMSREvents_StatusUpdateEventEvent(data);
            parent.RaiseOnStatusUpdateEvent(parent, e);
        }

        public virtual void ErrorEvent(int resultCode, int resultCodeExtended, int errorLocus, ref int pErrorResponse)
        {
            _IOPOSMSREvents_ErrorEventEvent e = new _IOPOSMSREvents_ErrorEventEvent(resultCode, resultCodeExtended, errorLocus, pErrorResponse);
            parent.RaiseOnErrorEvent(parent, e);
            // Without this copy-back the device would keep the value it passed in and ignore any
            // handler's choice.
            pErrorResponse = e.pErrorResponse;
        }

        public virtual void DirectIOEvent(int eventNumber, ref int pData, ref string pString)
        {
            _IOPOSMSREvents_DirectIOEventEvent e = new _IOPOSMSREvents_DirectIOEventEvent(eventNumber, pData, pString);
            parent.RaiseOnDirectIOEvent(parent, e);
            // Both fields go back unchanged if no handler touched them, and a null string set by a
            // handler is returned as null.
            pData = e.pData;
            pString = e.pString;
        }

        public virtual void DataEvent(int status)
        {
            _IOPOSMSREvents_DataEventEvent e = new _IOPOSMSREvents_DataEventEvent(status);
            parent.RaiseOnDataEvent(parent, e);
        }
    }

    /// <summary>
    /// The sender argument is the parent control as passed by the multicaster.
    /// </summary>
    public delegate void _IOPOSMSREvents_StatusUpdateEventEventHandler(object sender, _IOPOSMSREvents_StatusUpdateEventEvent e);

    public delegate void _IOPOSMSREvents_ErrorEventEventHandler(object sender, _IOPOSMSREvents_ErrorEventEvent e);

    public delegate void _IOPOSMSREvents_DirectIOEventEventHandler(object sender, _IOPOSMSREvents_DirectIOEventEvent e);

    public delegate void _IOPOSMSREvents_DataEventEventHandler(object sender, _IOPOSMSREvents_DataEventEvent e);
}
