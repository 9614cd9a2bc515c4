/*
 * A Visual Studio add-in that registers one command and runs a macro when it is invoked.
 * OnConnection stores the host automation object and, only in UI setup mode, creates the command
 * and adds it to the Tools command bar. The host calls QueryStatus and Exec with the name
 * "MyAddIn.Connect.MyAddIn" (the ProgId plus the command name). Exec then calls DoExecute, which
 * needs ApplicationObject from OnConnection.
 */
using System;
using EnvDTE;
using Extensibility;
using Microsoft.VisualBasic;
using System.Runtime.InteropServices;

namespace MyAddin
{
	[Guid("F61C62A7-A0F2-4660-87C7-67BCE5C0BF96"),ProgId("MyAddIn.Connect")]
	public class Connect : IDTExtensibility2, IDTCommandTarget
	{
		private DTE ApplicationObject;
		private AddIn Instance;
	
		public Connect() {}
	
		public void OnBeginShutdown (ref Array custom) {}
		public void OnAddInsUpdate (ref Array custom) {}
		public void OnStartupComplete (ref Array custom) {}
		public void OnDisconnection (ext_DisconnectMode RemoveMode, ref Array custom) {}
		public void OnConnection (object application, ext_ConnectMode connectMode, object addInInst, ref Array custom) 
		{
			// Wraps the raw COM object as DTE so later calls through ApplicationObject are typed.
			ApplicationObject = (DTE) Marshal.CreateWrapperOfType(application, typeof(DTE));
			Instance = (AddIn) addInInst;
			if (connectMode == ext_ConnectMode.ext_cm_UISetup) 
			{
				Command command = null;
				object[] contextGuids = null;

				try {
					// The two status flags are separate bits, so adding them gives the same value
					// as the OR in QueryStatus.
					command = ApplicationObject.Commands.AddNamedCommand(Instance, "MyAddIn", "MyAddIn", "Executes the command for MyAddIn", true, 59, ref contextGuids, (int)vsCommandStatus.vsCommandStatusSupported+(int)vsCommandStatus.vsCommandStatusEnabled);
					command.AddControl(((Microsoft.VisualStudio.CommandBars.CommandBars)ApplicationObject.CommandBars)["Tools"], 1);
				} 
				catch (System.Exception) {}
			}
		}

		public void Exec(string cmdName, vsCommandExecOption executeOption, ref object varIn, ref object varOut, ref bool handled) 
		{
			// Starts false so any other command or execute option stays unhandled.
			handled = false;
			if (executeOption == vsCommandExecOption.vsCommandExecOptionDoDefault) 
			{
				if (cmdName == "MyAddIn.Connect.MyAddIn") 
				{
					DoExecute();
					handled = true;
					return;
				}
			}
		}
		public void QueryStatus(string cmdName, vsCommandStatusTextWanted neededText, ref vsCommandStatus statusOption, ref object commandText) 
		{
			if(neededText == vsCommandStatusTextWanted.vsCommandStatusTextWantedNone) 
			{
				if(cmdName == "MyAddIn.Connect.MyAddIn") 
				{
					statusOption = vsCommandStatus.vsCommandStatusSupported|vsCommandStatus.vsCommandStatusEnabled;
					return;
				}
				// Any other command name is reported unsupported when no text is requested.
				statusOption = vsCommandStatus.vsCommandStatusUnsupported;
			}
		}
		private void DoExecute() 
		{
			ApplicationObject.ExecuteCommand("Macros.MyMacros.Copyright.InsertCopyrightTag","" );
		}
	}
}
