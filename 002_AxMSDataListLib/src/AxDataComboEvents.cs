/*
 * Turns each call that the DataCombo control makes on its event interface into a .NET event on the
 * AxDataCombo wrapper. Each call reaches the multicaster, which packs the arguments into a new
 * event object and has the parent raise the matching event, with the parent as sender. For
 * arguments passed by ref, it then copies the handler's value from the event object back to the
 * control. Event classes expose public mutable fields so that handlers can write into them, and
 * the multicaster keeps no state but its parent.
 */
namespace AxMSDataListLib {
    // The DataCombo control's events as the wrapper raises them: a delegate and an event class
    // that carries the event's arguments, for each event, and the multicaster that receives the
    // control's events and hands them to the wrapper.
    public delegate void DDataComboEvents_OLEDragDropEventHandler(object sender, DDataComboEvents_OLEDragDropEvent e);

    /// <summary>
    /// Holds one OLEDragDrop call. Effect is the only field the multicaster copies back, so a
    /// handler sets it to report the drop's result, while changes to the other fields stay in this
    /// object.
    /// </summary>
    public class DDataComboEvents_OLEDragDropEvent {

        public object data;

        public int effect;

        public short button;

        public short shift;

        public float x;

        public float y;

        public DDataComboEvents_OLEDragDropEvent(object data, int effect, short button, short shift, float x, float y) {
            this.data = data;
            this.effect = effect;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public delegate void DDataComboEvents_OLEDragOverEventHandler(object sender, DDataComboEvents_OLEDragOverEvent e);

    /// <summary>
    /// Carries the same fields as the drop event plus state, and again only effect is copied back
    /// after the handlers run.
    /// </summary>
    public class DDataComboEvents_OLEDragOverEvent {

        public object data;

        public int effect;

        public short button;

        public short shift;

        public float x;

        public float y;

        public short state;

        public DDataComboEvents_OLEDragOverEvent(object data, int effect, short button, short shift, float x, float y, short state) {
            this.data = data;
            this.effect = effect;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
            this.state = state;
        }
    }

    public delegate void DDataComboEvents_OLECompleteDragEventHandler(object sender, DDataComboEvents_OLECompleteDragEvent e);

    /// <summary>
    /// Effect arrives by value here, so a handler's change to it is not returned to the control.
    /// </summary>
    public class DDataComboEvents_OLECompleteDragEvent {

        public int effect;

        public DDataComboEvents_OLECompleteDragEvent(int effect) {
            this.effect = effect;
        }
    }

    public delegate void DDataComboEvents_OLESetDataEventHandler(object sender, DDataComboEvents_OLESetDataEvent e);

    public class DDataComboEvents_OLESetDataEvent {

        public object data;

        public short dataFormat;

        public DDataComboEvents_OLESetDataEvent(object data, short dataFormat) {
            this.data = data;
            this.dataFormat = dataFormat;
        }
    }

    public delegate void DDataComboEvents_OLEGiveFeedbackEventHandler(object sender, DDataComboEvents_OLEGiveFeedbackEvent e);

    /// <summary>
    /// Only defaultCursors is copied back, because effect is passed in by value.
    /// </summary>
    public class DDataComboEvents_OLEGiveFeedbackEvent {

        public int effect;

        public bool defaultCursors;

        public DDataComboEvents_OLEGiveFeedbackEvent(int effect, bool defaultCursors) {
            this.effect = effect;
            this.defaultCursors = defaultCursors;
        }
    }

    public delegate void DDataComboEvents_OLEStartDragEventHandler(object sender, DDataComboEvents_OLEStartDragEvent e);

    /// <summary>
    /// AllowedEffects is copied back, so the value a handler leaves here is what the control
    /// receives.
    /// </summary>
    public class DDataComboEvents_OLEStartDragEvent {

        public object data;

        public int allowedEffects;

        public DDataComboEvents_OLEStartDragEvent(object data, int allowedEffects) {
            this.data = data;
            this.allowedEffects = allowedEffects;
        }
    }

    public delegate void DDataComboEvents_MouseUpEventHandler(object sender, DDataComboEvents_MouseUpEvent e);

    /// <summary>
    /// MouseUp, MouseMove and MouseDown carry the same four values in separate classes, and nothing
    /// in them is copied back.
    /// </summary>
    public class DDataComboEvents_MouseUpEvent {

        public short button;

        public short shift;

        public float x;

        public float y;

        public DDataComboEvents_MouseUpEvent(short button, short shift, float x, float y) {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public delegate void DDataComboEvents_MouseMoveEventHandler(object sender, DDataComboEvents_MouseMoveEvent e);

    public class DDataComboEvents_MouseMoveEvent {

        public short button;

        public short shift;

        public float x;

        public float y;

        public DDataComboEvents_MouseMoveEvent(short button, short shift, float x, float y) {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public delegate void DDataComboEvents_MouseDownEventHandler(object sender, DDataComboEvents_MouseDownEvent e);

    public class DDataComboEvents_MouseDownEvent {

        public short button;

        public short shift;

        public float x;

        public float y;

        public DDataComboEvents_MouseDownEvent(short button, short shift, float x, float y) {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public delegate void DDataComboEvents_KeyUpEventHandler(object sender, DDataComboEvents_KeyUpEvent e);

    /// <summary>
    /// KeyCode and shift are only reported; unlike keyAscii in KeyPress, a handler's change is not
    /// returned.
    /// </summary>
    public class DDataComboEvents_KeyUpEvent {

        public short keyCode;

        public short shift;

        public DDataComboEvents_KeyUpEvent(short keyCode, short shift) {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    public delegate void DDataComboEvents_KeyPressEventHandler(object sender, DDataComboEvents_KeyPressEvent e);

    /// <summary>
    /// KeyAscii is copied back to the control; for example, a handler that sets 66 in answer to 65
    /// makes the control receive 66.
    /// </summary>
    public class DDataComboEvents_KeyPressEvent {

        public short keyAscii;

        public DDataComboEvents_KeyPressEvent(short keyAscii) {
            this.keyAscii = keyAscii;
        }
    }

    public delegate void DDataComboEvents_KeyDownEventHandler(object sender, DDataComboEvents_KeyDownEvent e);

    public class DDataComboEvents_KeyDownEvent {

        public short keyCode;

        public short shift;

        public DDataComboEvents_KeyDownEvent(short keyCode, short shift) {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    public delegate void DDataComboEvents_DblClickEventHandler(object sender, DDataComboEvents_DblClickEvent e);

    public class DDataComboEvents_DblClickEvent {

        public short area;

        public DDataComboEvents_DblClickEvent(short area) {
            this.area = area;
        }
    }

    public delegate void DDataComboEvents_ClickEventHandler(object sender, DDataComboEvents_ClickEvent e);

    public class DDataComboEvents_ClickEvent {

        public short area;

        public DDataComboEvents_ClickEvent(short area) {
            this.area = area;
        }
    }

    ///<summary>
    /// Receives the control's events, through the connection point that AxDataCombo.CreateSink
    /// opens, and raises the wrapper's matching events with the arguments in their event class.
    /// A value that a handler may change (an effect, a key) is handed back to the control.
    ///</summary>
    public class AxDataComboEventMulticaster : MSDataListLib.DDataComboEvents {

        /// <summary>
        /// The wrapper whose Raise methods every call goes through, also used as the sender of
        /// every event; a null parent is accepted by the constructor but makes each event call
        /// throw NullReferenceException.
        /// </summary>
        private AxDataCombo parent;

        public AxDataComboEventMulticaster(AxDataCombo parent) {
            this.parent = parent;
        }

        /// <summary>
        /// Change carries no arguments, so the shared EventArgs.Empty is passed instead of a new
        /// object.
        /// </summary>
        public virtual void Change() {
            this.parent.RaiseOnChange(this.parent, System.EventArgs.Empty);
        }

        /// <summary>
        /// Handlers run inside the Raise call, so reading e.effect afterwards picks up the value
        /// left by the last handler that set it. If no handler changes it, effect goes back as it
        /// came in.
        /// </summary>
        public virtual void OLEDragDrop(object data, ref int effect, short button, short shift, float x, float y) {
            DDataComboEvents_OLEDragDropEvent e = new DDataComboEvents_OLEDragDropEvent(data, effect, button, shift, x, y);
            this.parent.RaiseOnOLEDragDrop(this.parent, e);
            effect = e.effect;
        }

        /// <summary>
        /// Makes the same round trip as OLEDragDrop: the handlers' effect goes back to the control,
        /// while state and the other values are only reported.
        /// </summary>
        public virtual void OLEDragOver(object data, ref int effect, short button, short shift, float x, float y, short state) {
            DDataComboEvents_OLEDragOverEvent e = new DDataComboEvents_OLEDragOverEvent(data, effect, button, shift, x, y, state);
            this.parent.RaiseOnOLEDragOver(this.parent, e);
            effect = e.effect;
        }

        public virtual void OLECompleteDrag(int effect) {
            this.parent.RaiseOnOLECompleteDrag(this.parent, new DDataComboEvents_OLECompleteDragEvent(effect));
        }

        public virtual void OLESetData(object data, short dataFormat) {
            this.parent.RaiseOnOLESetData(this.parent, new DDataComboEvents_OLESetDataEvent(data, dataFormat));
        }

        /// <summary>
        /// Only defaultCursors rides the ref back, so a handler's change to e.effect is dropped.
        /// </summary>
        public virtual void OLEGiveFeedback(int effect, ref bool defaultCursors) {
            DDataComboEvents_OLEGiveFeedbackEvent e = new DDataComboEvents_OLEGiveFeedbackEvent(effect, defaultCursors);
            this.parent.RaiseOnOLEGiveFeedback(this.parent, e);
            defaultCursors = e.defaultCursors;
        }

        /// <summary>
        /// AllowedEffects makes the same round trip, read from the event object once the handlers
        /// have run.
        /// </summary>
        public virtual void OLEStartDrag(object data, ref int allowedEffects) {
            DDataComboEvents_OLEStartDragEvent e = new DDataComboEvents_OLEStartDragEvent(data, allowedEffects);
            this.parent.RaiseOnOLEStartDrag(this.parent, e);
            allowedEffects = e.allowedEffects;
        }

        /// <summary>
        /// The mouse, key-up, key-down and click calls carry no ref arguments, so each builds its
        /// event object inline and reads nothing back.
        /// </summary>
        public virtual void MouseUp(short button, short shift, float x, float y) {
            this.parent.RaiseOnMouseUpEvent(this.parent, new DDataComboEvents_MouseUpEvent(button, shift, x, y));
        }

        public virtual void MouseMove(short button, short shift, float x, float y) {
            this.parent.RaiseOnMouseMoveEvent(this.parent, new DDataComboEvents_MouseMoveEvent(button, shift, x, y));
        }

        public virtual void MouseDown(short button, short shift, float x, float y) {
            this.parent.RaiseOnMouseDownEvent(this.parent, new DDataComboEvents_MouseDownEvent(button, shift, x, y));
        }

        public virtual void KeyUp(short keyCode, short shift) {
            this.parent.RaiseOnKeyUpEvent(this.parent, new DDataComboEvents_KeyUpEvent(keyCode, shift));
        }

        /// <summary>
        /// KeyAscii must be copied back after RaiseOnKeyPressEvent returns; if it were read any
        /// earlier, a handler's change would not reach the control.
        /// </summary>
        public virtual void KeyPress(ref short keyAscii) {
            DDataComboEvents_KeyPressEvent e = new DDataComboEvents_KeyPressEvent(keyAscii);
            this.parent.RaiseOnKeyPressEvent(this.parent, e);
            keyAscii = e.keyAscii;
        }

        public virtual void KeyDown(short keyCode, short shift) {
            this.parent.RaiseOnKeyDownEvent(this.parent, new DDataComboEvents_KeyDownEvent(keyCode, shift));
        }

        /// <summary>
        /// DblClick and Click both pass area, but they go through differently named Raise methods,
        /// RaiseOnDblClick and RaiseOnClickEvent.
        /// </summary>
        public virtual void DblClick(short area) {
            this.parent.RaiseOnDblClick(this.parent, new DDataComboEvents_DblClickEvent(area));
        }

        public virtual void Click(short area) {
            this.parent.RaiseOnClickEvent(this.parent, new DDataComboEvents_ClickEvent(area));
        }
    }
}
