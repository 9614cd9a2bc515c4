/*
 * Application class for the web app. The constructor builds a component container, and every
 * application, session, request, authentication and error handler has an empty body, so those
 * events do no custom work here.
 */
namespace DynamicControls {
    using System;
    using System.ComponentModel;
    using System.Web;
    using System.Web.SessionState;
    
    public class Global : System.Web.HttpApplication {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components;
        
        public Global() {
            // Runs the designer setup on each construction, so components is set before any event
            // handler can run.
            InitializeComponent();
        }
        
        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent() {
            this.components = new System.ComponentModel.Container();
        }
        
        public void Application_Start(object sender, System.EventArgs e) {
        }
        
        public void Session_Start(object sender, System.EventArgs e) {
        }
        
        public void Application_BeginRequest(object sender, System.EventArgs e) {
        }
        
        public void Application_AuthenticateRequest(object sender, System.EventArgs e) {
        }
        
        /// <summary>
        /// With no body and no ClearError call, unhandled errors go on to the platform's default
        /// error handling.
        /// </summary>
        public void Application_Error(object sender, System.EventArgs e) {
        }
        
        public void Session_End(object sender, System.EventArgs e) {
        }
        
        public void Application_End(object sender, System.EventArgs e) {
        }
    }
}
