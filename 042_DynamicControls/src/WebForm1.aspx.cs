/*
 * Builds a drop-down list of names from the database on every load and fills a text box with the
 * matching source when the selection changes. It also appends a label to the form on a button
 * click. The constructor hooks Init and Load, so InitializeComponent runs before CreateAndBind.
 * Each database method opens and closes its own connection, and the only state kept between
 * requests is held in the page's controls.
 */
namespace DynamicControls {
    using System;
    using System.Data;
    using System.Data.OleDb;
    using System.Runtime.CompilerServices;
    using System.Web;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;

    public class WebForm1 : System.Web.UI.Page {
        [AccessedThroughProperty("TextBox1")]
        private TextBox _TextBox1;

        [AccessedThroughProperty("Button1")]
        private Button _Button1;

        [AccessedThroughProperty("Button2")]
        private Button _Button2;

        [AccessedThroughProperty("PlaceHolder1")]
        private PlaceHolder _PlaceHolder1;
        
        public WebForm1() {
            Init += new System.EventHandler(Page_Init);
            Load += new System.EventHandler(Page_Load);
        }

        protected virtual TextBox TextBox1 {
            get {
                return _TextBox1;
            }

            [MethodImplAttribute(MethodImplOptions.Synchronized)]
            set {
                if ((_TextBox1 != null)) {
                }

                _TextBox1 = value;
                if ((_TextBox1 != null)) {
                }
            }
        }

        protected virtual Button Button2 {
            get {
                return _Button2;
            }

            [MethodImplAttribute(MethodImplOptions.Synchronized)]
            set {
                if ((_Button2 != null)) {
                }

                _Button2 = value;
                if ((_Button2 != null)) {
                }
            }
        }

        protected virtual Button Button1 {
            get {
                return _Button1;
            }

            [MethodImplAttribute(MethodImplOptions.Synchronized)]
            set {
                // Detaches Click from the previous button before replacing it, so a replaced
                // button no longer calls Button1_Click and the new one is not hooked twice.
                if ((_Button1 != null)) {
                    _Button1.Click -= new System.EventHandler(Button1_Click);
                }

                _Button1 = value;
                if ((_Button1 != null)) {
                    _Button1.Click += new System.EventHandler(Button1_Click);
                }
            }
        }

        protected virtual PlaceHolder PlaceHolder1 {
            get {
                return _PlaceHolder1;
            }

            [MethodImplAttribute(MethodImplOptions.Synchronized)]
            set {
                if ((_PlaceHolder1 != null)) {
                }

                _PlaceHolder1 = value;
                if ((_PlaceHolder1 != null)) {
                }
            }
        }

        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent() {
        }

        private void Page_Init(object sender, System.EventArgs e) {
            this.InitializeComponent();
        }

        private void Page_Load(object sender, System.EventArgs e) {
            this.CreateAndBind();
        }

        /// <summary>
        /// Fixed OLE DB connection string to a local database file, built again on each call.
        /// </summary>
        private String ConnectionString() {
            return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=c:\\inetpub\\wwwroot\\codedatabase\\data\\codedatabase.mdb";
        }

        private String BuildQuery() {

            // The ? marker is positional: OLE DB ignores parameter names, so the first value added
            // fills it.
            return "SELECT Source FROM Source WHERE Name = ?";
        }

        private void SelectedIndexChanged(object Sender, EventArgs e) {

            OleDbCommand myCommand;
            OleDbConnection myConnection = new OleDbConnection(this.ConnectionString());

            myCommand = new OleDbCommand(this.BuildQuery(), myConnection);
            // Sender must be the DropDownList. For example, choosing an item shown as Foo matches
            // rows whose Name is Foo.
            myCommand.Parameters.Add("@Name", OleDbType.VarWChar).Value = ((DropDownList)(Sender)).SelectedItem.Text;

            myConnection.Open();

            OleDbDataReader myReader = myCommand.ExecuteReader();
            // Only the first matching row is used. With no match, the text box keeps its previous
            // text.
            if (myReader.Read())
                this.TextBox1.Text = myReader.GetString(0);
            myReader.Close();
            myConnection.Close();

        }
        /// <summary>
        /// Runs on every load, postbacks included, so a new list is built on each request; this
        /// lets the list exist again on postback to raise SelectedIndexChanged.
        /// </summary>
        private void CreateAndBind() {

            OleDbCommand myCommand;
            OleDbConnection myConnection = new OleDbConnection(this.ConnectionString());
            myCommand = new OleDbCommand("SELECT ID, Name FROM SOURCE", myConnection);
            myConnection.Open();

            OleDbDataReader myReader = myCommand.ExecuteReader(CommandBehavior.Default);

            DropDownList newDropDownList = new DropDownList();
            // Items take their text from Name. No DataValueField is set, so each item's value
            // falls back to its text.
            newDropDownList.DataTextField = "Name";
            newDropDownList.DataSource = myReader;

            this.PlaceHolder1.Controls.Add(newDropDownList);

            // AutoPostBack is not set, so this event is raised only when some other control posts
            // the page back.
            newDropDownList.SelectedIndexChanged += new System.EventHandler(this.SelectedIndexChanged);

            newDropDownList.DataBind();
            // Closed only after DataBind, because binding reads its rows from this reader.
            myReader.Close();
            myConnection.Close();
        }
        private HtmlForm GetForm() {
            return ((HtmlForm)(this.FindControl("Form1")));
        }
        private void Button1_Click(object sender, EventArgs e) {
            Label newLabel = new Label();
            newLabel.Text = "Label" + this.GetForm().Controls.Count.ToString();
            newLabel.Text = "Label";
            // Id and Name are rendered as plain HTML attributes that carry the label text.
            newLabel.Attributes.Add("Id", newLabel.Text);
            newLabel.Attributes.Add("Name", newLabel.Text);
            // Wraps the label between a <p> and a <br> literal after all existing form controls;
            // nothing recreates it on later requests, so it appears only in this response.
            this.GetForm().Controls.Add(new LiteralControl("<p>"));
            this.GetForm().Controls.Add(newLabel);
            this.GetForm().Controls.Add(new LiteralControl("<br>"));
        }
    }
}
