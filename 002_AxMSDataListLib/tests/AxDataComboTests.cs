/*
 * Checks AxDataCombo with no live control. Pass-through members throw an exception whose text
 * names the kind of access and the member, and colours, font, Enabled and RightToLeft are kept by
 * the base control. RowSource returns the instance that was set, and events fed to a multicaster
 * reach the wrapper's handlers with ref values handed back. Each test builds its own combo, so no
 * state is shared between tests.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using AxMSDataListLib;
using Xunit;

// Under Mono, AxHost creates no ActiveX control: these run AxDataCombo as it stands before the
// control exists, and stand in for the control by calling its event interface on the multicaster.
public class AxDataComboTests {

    private class Rows : msdatasrc.DataSource {
    }

    [Fact]
    public void PassThroughMembersThrowNamingTheMemberAndHowItWasUsed() {
        AxDataCombo combo = new AxDataCombo();
        // The expected text is the kind of access, a colon and the member name, with PropertyGet,
        // PropertySet or Invoke as the kind.
        Assert.Equal("PropertyGet:defText", Assert.Throws<AxHost.InvalidActiveXStateException>(() => combo.defText).ToString());
        Assert.Equal("PropertySet:ListField", Assert.Throws<AxHost.InvalidActiveXStateException>(() => combo.ListField = "Name").ToString());
        Assert.Equal("PropertyGet:MatchedWithList", Assert.Throws<AxHost.InvalidActiveXStateException>(() => combo.MatchedWithList).ToString());
        Assert.Equal("Invoke:ReFill", Assert.Throws<AxHost.InvalidActiveXStateException>(() => combo.ReFill()).ToString());
    }

    [Fact]
    public void ColoursFontEnabledAndRightToLeftFallBackToTheBaseControl() {
        AxDataCombo combo = new AxDataCombo();
        Font font = new Font("Arial", 11f);
        combo.BackColor = Color.LightYellow;
        combo.ForeColor = Color.DarkBlue;
        combo.Font = font;
        combo.Enabled = false;
        combo.RightToLeft = true;
        Assert.Equal(Color.LightYellow, combo.BackColor);
        Assert.Equal(Color.DarkBlue, combo.ForeColor);
        Assert.Equal(font, combo.Font);
        Assert.False(combo.Enabled);
        Assert.True(combo.RightToLeft);
    }

    [Fact]
    public void RowSourceIsKeptUntilTheControlIsActive() {
        AxDataCombo combo = new AxDataCombo();
        Rows rows = new Rows();
        combo.RowSource = rows;
        Assert.Same(rows, combo.RowSource);
    }

    [Fact]
    public void ControlEventsReachTheWrapperHandlersWithTheirArguments() {
        AxDataCombo combo = new AxDataCombo();
        MSDataListLib.DDataComboEvents events = new AxDataComboEventMulticaster(combo);
        // This is raised before any handler is attached, so the test also expects an event with no
        // subscribers not to throw.
        events.DblClick(1);

        object changed = null;
        DDataComboEvents_MouseDownEvent mouse = null;
        short clickedArea = 0;
        combo.Change += (sender, e) => changed = sender;
        combo.MouseDownEvent += (sender, e) => mouse = e;
        combo.ClickEvent += (sender, e) => clickedArea = e.area;
        combo.KeyPressEvent += (sender, e) => e.keyAscii = 66;
        // Effect goes in as 0 with button 1, so this handler sets it to 2, which the assertion
        // below expects to come back through ref.
        combo.OLEDragDrop += (sender, e) => e.effect = e.button + 1;

        events.Change();
        events.MouseDown(2, 1, 10.5f, 20f);
        events.Click(3);
        short key = 65;
        events.KeyPress(ref key);
        int effect = 0;
        events.OLEDragDrop("row", ref effect, 1, 0, 0f, 0f);

        Assert.Same(combo, changed);
        Assert.Equal(new object[] { (short)2, (short)1, 10.5f, 20f }, new object[] { mouse.button, mouse.shift, mouse.x, mouse.y });
        Assert.Equal(3, clickedArea);
        // 65 goes in, and the handler's 66 is what the multicaster writes back.
        Assert.Equal(66, key);
        Assert.Equal(2, effect);
    }
}
