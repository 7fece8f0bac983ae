// Stand-in for the plug-in DLLs Elnotec.Net.PrinterCommand and Elnotec.Net.PluginCommand.
// MainForm creates one Printer and one Plugin at start; AllProgramSettingForm adds the tab each
// returns from GetSettingTab and calls Save on it when the settings are saved. These plug-ins
// carry no settings of their own, so the tab is empty and Save keeps nothing.
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace Elnotec.Net
{
    /// <summary>The settings tab a plug-in adds to the program settings window.</summary>
    public class PluginSettingTab : TabPage
    {
        public PluginSettingTab(string text) : base(text) { }
        public void Save(bool isAdmin) { }
    }
}

namespace Elnotec.Net.PrinterCommand
{
    public class Printer
    {
        private readonly object _setting;
        public Printer(object setting) { _setting = setting; }
        public string Text => "Printer commands";
        public TabPage GetSettingTab(bool isAdmin) => new Elnotec.Net.PluginSettingTab(Text);
    }
}

namespace Elnotec.Net.PluginCommand
{
    public delegate object NewCommandHandler(string cmdstr, string cnnstr, CommandType commandType, object currentCommand, bool silentMode, bool clearPool);
    public delegate MsgBoxResult MessageHandler(string message, MsgBoxStyle buttons, string extendedMessage, string title);
    public delegate void ErrorMessageHandler(Exception err, string errMsg);

    public class Plugin
    {
        private readonly object _setting;
        private readonly NewCommandHandler _newCommand;
        private readonly MessageHandler _message;
        private readonly ErrorMessageHandler _errorMessage;

        public Plugin(object setting, NewCommandHandler newCommand, MessageHandler message, ErrorMessageHandler errorMessage)
        {
            _setting = setting; _newCommand = newCommand; _message = message; _errorMessage = errorMessage;
        }
        public string Text => "Commands";
        public TabPage GetSettingTab(bool isAdmin) => new Elnotec.Net.PluginSettingTab(Text);
    }
}
