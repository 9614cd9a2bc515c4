using System.Runtime.InteropServices;
using Microsoft.VisualBasic;

namespace MyWizard
{
	/// <summary>The object for implementing an Add-in.</summary>
	/// <seealso class='IDTExtensibility2' />
	[GuidAttribute("733E6DA0-769F-447E-A3A9-4B8790EDA897"), ProgId("MyWizard.Connect")]
	public class Connect : Extensibility.IDTExtensibility2, EnvDTE.IDTWizard
	{
		public Connect()
		{
		}

		/// <summary>This method is called when the wizard is executed.</summary>
		public void Execute(object Application, System.IntPtr hwndOwner, ref object[] ContextParams, ref object[] CustomParams, ref EnvDTE.wizardResult retval)
		{
			// The call blocks until the user closes the box.
			Interaction.MsgBox("MyWizard", MsgBoxStyle.OkOnly, null);
			// The host reads retval to decide whether the wizard succeeded, so it must be set on
			// every path. Here it is always success, whatever the user does with the message box.
			retval = EnvDTE.wizardResult.wizardResultSuccess;
		}

		/// <summary>Implements the OnBeginShutdown method of the IDTExtensibility2 interface. Receives notification that the host application is being unloaded.</summary>
		public void OnBeginShutdown(ref System.Array custom)
		{
		}

		/// <summary>Implements the OnAddInsUpdate method of the IDTExtensibility2 interface. Receives notification when the collection of Add-ins has changed.</summary>
		public void OnAddInsUpdate(ref System.Array custom)
		{
		}

		/// <summary>Implements the OnStartupComplete method of the IDTExtensibility2 interface. Receives notification that the host application has completed loading.</summary>
		public void OnStartupComplete(ref System.Array custom)
		{
		}

		/// <summary>Implements the OnDisconnection method of the IDTExtensibility2 interface. Receives notification that the Add-in is being unloaded.</summary>
		public void OnDisconnection(Extensibility.ext_DisconnectMode RemoveMode, ref System.Array custom)
		{
		}
		/// <summary>
		/// These fields stay null when the class runs only as a wizard, because only OnConnection
		/// assigns them.
		/// </summary>
		EnvDTE.DTE applicationObject;
		EnvDTE.AddIn addInInstance;
				
		/// <summary>Implements the OnConnection method of the IDTExtensibility2 interface. Receives notification that the Add-in is being loaded.</summary>
		public void OnConnection(object application, Extensibility.ext_ConnectMode connectMode, object addInInst, ref System.Array custom)
		{
			// Marshal.CreateWrapperOfType builds a wrapper of the DTE type around the COM object
			// the host passes in, and throws if that object does not support it. This cast differs
			// from the direct cast of addInInst that follows.
			applicationObject = (EnvDTE.DTE)System.Runtime.InteropServices.Marshal.CreateWrapperOfType(application, typeof(EnvDTE.DTE));
			addInInstance = (EnvDTE.AddIn)addInInst;

		}
	}
}
