/*
 * Page class that declares get-list button, sources drop-down and placeholder fields. Despite the
 * OLE DB import, it defines no methods or queries.
 */
namespace DynamicControls {
    using System.Data.OleDb;
    using System.Web;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.HtmlControls;
    
    public class DropDownPageTwo : System.Web.UI.Page {
        private System.Web.UI.WebControls.Button GetListButton;
        private System.Web.UI.WebControls.DropDownList SourcesDropDownList;
        private System.Web.UI.WebControls.PlaceHolder ControlsPlaceHolder;
    }
}
