/*
 * Drives a MasterForm subclass through simulated key presses and a SearchForm subclass through
 * Launcher.ShowSearchForm. The tests check that function keys reach only visible, enabled buttons
 * and that CallDisplay's result switches between key entry and body entry. They also check that a
 * search dialog hands back its selection and the launcher's colors.
 */
using System.Collections;
using System.Collections.Generic;
using System.Windows.Forms;
using CommonControl;
using CommonForm;
using FormLauncher;
using Xunit;

public class FormBaseTests
{
    // A screen with one key field and one body field, recording which overridables run.
    class Screen : MasterForm
    {
        /// <summary>
        /// Each overridable appends its own name here, so a test can compare the whole sequence of
        /// handled keys as one comma-joined string.
        /// </summary>
        public readonly List<string> Calls = new List<string>();
        public readonly ExText Key = new ExText { IsKey = true, IsKeyEnabled = true };
        public readonly ExText Body = new ExText { IsKeyEnabled = true };
        public bool Found = true;
        public Screen()
        {
            ShowSplash = false;
            Controls.Add(Key); Controls.Add(Body);
            // The setup runs in this order on Load: button visibility first, then focus on the key
            // field, then InitializeForm. Once Show returns, the tests can assert the key-entry
            // state.
            Load += (s, e) => { SetFuncKeyProperty(); SetFocus(Key); InitializeForm(); };
        }
        protected override void SetFuncKeyProperty()
        {
            FuncBackVisible = FuncNextVisible = FuncSaveVisible = FuncDeleteVisible = FuncViewVisible = FuncCancelVisible = FuncCloseVisible = true;
            FuncPrintVisible = false;
        }
        protected override bool BackPageClick() { Calls.Add("Back"); return true; }
        protected override bool NextPageClick() { Calls.Add("Next"); return true; }
        protected override bool SaveClick() { Calls.Add("Save"); return true; }
        protected override bool DeleteClick() { Calls.Add("Delete"); return true; }
        protected override bool ViewClick() { Calls.Add("View"); return true; }
        protected override bool PrintClick() { Calls.Add("Print"); return true; }
        protected override bool CancelClick() { Calls.Add("Cancel"); return true; }
        /// <summary>
        /// Returning false keeps the form open, so the test can keep pressing keys on it after F12.
        /// </summary>
        protected override bool CloseClick() { Calls.Add("Close"); return false; }
        protected override bool Display() => Found;
        public void Press(Keys k) => OnKeyDown(new KeyEventArgs(k));
        public bool Show(bool found) { Found = found; return CallDisplay(); }
    }

    [Fact]
    public void KeyActsOnlyWhenItsButtonIsVisibleAndEnabled()
    {
        using var f = new Screen();
        f.Show();
        // Nine keys give seven calls, with no Print because its button is hidden; the order of
        // Calls follows the order of the presses.
        foreach (var k in new[] { Keys.F1, Keys.F2, Keys.F3, Keys.F4, Keys.F5, Keys.F6, Keys.F7, Keys.F9, Keys.F12 }) f.Press(k);
        Assert.Equal("Back,Next,Save,Delete,View,Cancel,Close", string.Join(",", f.Calls));

        f.Calls.Clear();
        f.FuncSaveEnabled = false;
        f.Press(Keys.F3);
        // Shift+F4 must not count as plain F4, so with Save also disabled neither press records
        // anything.
        f.Press(Keys.F4 | Keys.Shift);
        Assert.Empty(f.Calls);
        Assert.False(f.IsDisposed);   // CloseClick said False
    }

    [Fact]
    public void CallDisplaySwitchesKeyFieldsByDisplaysResult()
    {
        using var f = new Screen();
        f.Show();
        Assert.True(f.Key.Enabled);
        Assert.False(f.Body.Enabled);

        Assert.True(f.Show(found: true));
        Assert.False(f.Key.Enabled);
        Assert.True(f.Body.Enabled);

        Assert.False(f.Show(found: false));
        Assert.True(f.Key.Enabled);
        Assert.False(f.Body.Enabled);
    }

    [Fact]
    public void PageMoveShowsTheRecordAndCancelGoesBackToKeyEntry()
    {
        using var f = new Screen();
        f.Show();
        // Found is still true, so the page move lands on a shown record and the fields switch to
        // body entry.
        f.Press(Keys.F2);
        Assert.False(f.Key.Enabled);
        Assert.True(f.Body.Enabled);

        f.Press(Keys.F9);
        Assert.True(f.Key.Enabled);
        Assert.False(f.Body.Enabled);
    }

    class Search : SearchForm
    {
        /// <summary>
        /// Clicking Find and then Select as soon as the dialog appears lets ShowSearchForm return
        /// in the test without user input.
        /// </summary>
        public Search() { ShowSplash = false; Shown += (s, e) => { FuncFind.PerformClick(); FuncSelect.PerformClick(); }; }
        protected override bool FindClick() { SearchValue = new ArrayList { Param["Category"] }; return true; }
        protected override bool SelectClick()
        {
            IsSelect = true; SearchName = new ArrayList { "名称" }; SelectCount = 1;
            return true;
        }
    }

    [Fact]
    public void SearchDialogHandsBackWhatWasSelected()
    {
        var colors = new MyInfo.ColorInfo();
        // Assert.Same later checks that the form received this very instance, not an equal copy.
        Launcher.ColorInfo = colors;
        var s = new Search { Param = new Hashtable { { "Category", "404" } } };

        Assert.True(Launcher.ShowSearchForm(s));
        Assert.True(s.IsSelect);
        Assert.Equal("404", s.SearchValue[0]);
        Assert.Equal("名称", s.SearchName[0]);
        Assert.Same(colors, s.ColorInfo);
    }
}
