// A run for the program driver (given this file, from the project root): logs in, makes every form and user
// control of the program that its designer builds from a .resx, lays it out without showing it, and
// reports each control that has no size or lies outside its parent. WALK=Name1,Name2 limits it.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

public static class FormsWalk
{
    static readonly List<Control> Kept = new List<Control>();
    // the distribution forms end the process from another thread when made outside their CustomShow
    static readonly string[] Skip = { "MainForm", "StarterSplash", "LoginForm", "DistributionForm", "DistributionList" };

    public static void Run()
    {
        Drive.Login();
        Drive.Pause(3);
        var skip = (Environment.GetEnvironmentVariable("WALK_SKIP") ?? "").Split(',');
        var only = (Environment.GetEnvironmentVariable("WALK") ?? "").Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries);
        var types = Drive.Program.GetTypes()
            .Where(t => !t.IsAbstract && typeof(Control).IsAssignableFrom(t) && t.GetConstructor(Type.EmptyTypes) != null
                && Drive.Program.GetManifestResourceNames().Contains(t.FullName + ".resources"))
            .Where(t => only.Length == 0 ? !Skip.Contains(t.Name) && !skip.Contains(t.Name) : only.Contains(t.Name))
            .OrderBy(t => t.Name).ToList();
        int bad = 0;
        foreach (var t in types)
        {
            if (Environment.GetEnvironmentVariable("WALK_TRACE") != null) Drive.Say("opening " + t.Name);
            var lines = new List<string>();
            bool done = false;
            Drive.Post(() =>
            {
                Control c = null;
                try
                {
                    c = (Control)Activator.CreateInstance(t, true);
                    // laid out without showing, so no Load handler runs outside the form's CustomShow
                    Layout(c);
                    Walk(c, lines);
                }
                catch (Exception e) { lines.Add("does not open: " + (e.InnerException ?? e).Message); }
                // kept, not disposed: Mono's tool-strip hosts fail in their finalizer
                finally { if (c != null) Kept.Add(c); done = true; }
            });
            // a box shown while the form loads is answered, so the walk goes on
            for (int i = 0; i < 60 && !done; i++) { if (Drive.Message(0) is string m) { lines.Add("box: " + m); Drive.Answer(); } Drive.Pause(0.25); }
            if (!done) lines.Add("still opening after 15 s");
            if (lines.Count == 0) continue;
            bad++;
            Drive.Say(t.Name + ": " + string.Join("; ", lines.Take(12)) + (lines.Count > 12 ? "; … " + lines.Count : ""));
        }
        Drive.Say(bad + " of " + types.Count + " forms and controls with a fault");
    }

    // the control's own visibility (Visible is false for everything on a form not shown)
    static readonly System.Reflection.FieldInfo VisibleField = typeof(Control).GetField("is_visible", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance);
    static bool Shown(Control c) => VisibleField == null ? c.Visible : (bool)VisibleField.GetValue(c);

    static void Layout(Control c)
    {
        c.PerformLayout();
        foreach (Control x in c.Controls) Layout(x);
    }

    static void Walk(Control parent, List<string> lines)
    {
        foreach (Control c in parent.Controls)
        {
            // unnamed controls are the inner parts of the stand-in's editors
            if (!Shown(c) || string.IsNullOrEmpty(c.Name)) continue;
            var name = c.Name;
            if (c.Width <= 1 || c.Height <= 1) lines.Add(name + " has no size " + c.Size.Width + "x" + c.Size.Height);
            else if (!(parent is ScrollableControl s && s.AutoScroll) && !(parent is ToolStrip)
                && (c.Left < -2 || c.Top < -2 || c.Right > parent.ClientSize.Width + 2 || c.Bottom > parent.ClientSize.Height + 2))
                lines.Add(name + " " + c.Bounds + " outside " + parent.Name + " " + parent.ClientSize);
            Walk(c, lines);
        }
    }
}
