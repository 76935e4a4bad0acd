// What runs of AxDataCombo without the live DataCombo control (there is no COM here).
using System;
using System.Drawing;
using System.Windows.Forms;
using AxMSDataListLib;

/// <summary>
/// An empty class is enough because msdatasrc.DataSource declares no members, and the example only
/// compares the reference it reads back.
/// </summary>
class Rows : msdatasrc.DataSource {
}

static class Program {
    static void Main() {
        AxDataCombo combo = new AxDataCombo();

        Rows rows = new Rows();
        combo.RowSource = rows;
        Console.WriteLine("RowSource kept until the control is active: " + (combo.RowSource == rows));

        combo.BackColor = Color.LightYellow;
        Console.WriteLine("BackColor from the base control: " + combo.BackColor.Name);

        // With no ActiveX control created, reading defText throws
        // AxHost.InvalidActiveXStateException, which is caught so that the run goes on.
        try {
            Console.WriteLine(combo.defText);
        }
        catch (AxHost.InvalidActiveXStateException e) {
            Console.WriteLine("defText before the control exists: " + e);
        }

        combo.KeyPressEvent += (sender, e) => {
            Console.WriteLine("KeyPress reached the handler: key " + e.keyAscii + ", from the combo: " + (sender == combo));
            e.keyAscii = (short)char.ToUpper((char)e.keyAscii);
        };
        // Calls the event interface on a multicaster directly, as the control would, so the
        // handler above runs without COM.
        MSDataListLib.DDataComboEvents events = new AxDataComboEventMulticaster(combo);
        short key = (short)'a';
        // Key goes in as 'a' (97). The handler upper-cases it to 'A' (65), and the multicaster
        // writes that back through ref, so 'A' is printed.
        events.KeyPress(ref key);
        Console.WriteLine("The key handed back to the control: " + (char)key);
    }
}
