namespace DynamicControls {
    using System.Web;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.HtmlControls;
    
    /// <summary>
    /// Page class that declares a label placeholder and an add-label button. It defines no methods,
    /// so the button has no handler in this class.
    /// </summary>
    public class HolderPage32 : System.Web.UI.Page {
        private System.Web.UI.WebControls.PlaceHolder LabelPlaceHolder;
        private System.Web.UI.WebControls.Button AddLabelButton;
    }
}
