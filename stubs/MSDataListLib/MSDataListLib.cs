// Stand-in for the DataCombo ActiveX control's COM type library (MSDataListLib) and for
// msdatasrc.DataSource, which cannot be had here: declarations only, with the members that
// AxDataCombo calls. The control itself is not rebuilt; under Mono, AxHost creates no control.
namespace msdatasrc {
    /// <summary>A data source that a data-bound control reads its rows from.</summary>
    public interface DataSource {
    }
}

namespace MSDataListLib {
    public enum StyleConstants { }

    public enum MousePointerConstants { }

    public enum MatchEntryConstants { }

    public enum AppearanceConstants { }

    public enum OLEDragConstants { }

    public enum OLEDropConstants { }

    /// <summary>The DataCombo control's own interface.</summary>
    public interface IDataCombo {
        string defText { get; set; }
        string ListField { get; set; }
        string BoundText { get; set; }
        string BoundColumn { get; set; }
        StyleConstants Style { get; set; }
        MousePointerConstants MousePointer { get; set; }
        bool Locked { get; set; }
        stdole.IPictureDisp MouseIcon { get; set; }
        bool IntegralHeight { get; set; }
        int SelStart { get; set; }
        int SelLength { get; set; }
        string SelText { get; set; }
        MatchEntryConstants MatchEntry { get; set; }
        object SelectedItem { get; }
        short VisibleCount { get; }
        string Text { get; set; }
        uint BackColor { get; set; }
        uint ForeColor { get; set; }
        stdole.IFontDisp Font { get; set; }
        bool Enabled { get; set; }
        bool MatchedWithList { get; }
        AppearanceConstants Appearance { get; set; }
        int Hwnd { get; }
        bool RightToLeft { get; set; }
        msdatasrc.DataSource RowSource { get; set; }
        string RowMember { get; set; }
        OLEDragConstants OLEDragMode { get; set; }
        OLEDropConstants OLEDropMode { get; set; }
        short CachePages { get; set; }
        short CachePageSize { get; set; }
        bool SmoothScroll { get; set; }
        void OLEDrag();
        void Refresh();
        void AboutBox();
        object get_VisibleItems(short nIndex);
        void ReFill();
    }

    /// <summary>The events that the DataCombo control raises, one method each.</summary>
    public interface DDataComboEvents {
        void OLEDragDrop(object data, ref int effect, short button, short shift, float x, float y);
        void OLEDragOver(object data, ref int effect, short button, short shift, float x, float y, short state);
        void OLECompleteDrag(int effect);
        void OLESetData(object data, short dataFormat);
        void OLEGiveFeedback(int effect, ref bool defaultCursors);
        void OLEStartDrag(object data, ref int allowedEffects);
        void Change();
        void MouseUp(short button, short shift, float x, float y);
        void MouseMove(short button, short shift, float x, float y);
        void MouseDown(short button, short shift, float x, float y);
        void KeyUp(short keyCode, short shift);
        void KeyPress(ref short keyAscii);
        void KeyDown(short keyCode, short shift);
        void DblClick(short area);
        void Click(short area);
    }
}
