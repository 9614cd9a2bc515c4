/*
 * Declares a set of ASP.NET page classes, each deriving directly from System.Web.UI.Page and
 * holding private references to Web server controls: buttons, placeholders, panels, labels and
 * drop-down lists. None of the classes declares a method, constructor or event handler, so nothing
 * in them creates, assigns or wires a control. Within these classes each control reference stays
 * null and each int field stays zero. The classes share no state: every field is a private
 * instance field, so each page object keeps its own copies and no class can reach another's
 * fields.
 */
namespace DynamicControls
{
	using System.Web;
	using System.Web.UI.WebControls;
	using System.Web.UI.HtmlControls;

	/// <summary>
	/// Holds one Button and one PlaceHolder. Many classes below declare just these two field types
	/// and differ only in class name or field names. A change made to one of them does not carry
	/// over to the others.
	/// </summary>
	public class DynamicButtonHostPage : System.Web.UI.Page {
		private Button Button1;
		/// <summary>
		/// A PlaceHolder renders no markup of its own, only its child controls. That makes it a
		/// container into which controls can be added at run time through its Controls collection.
		/// </summary>
		private PlaceHolder PlaceHolder1;
	}
	public class DynamicButtonSlotPage : System.Web.UI.Page {
		private Button PostBackButton;
		private PlaceHolder PlaceHolder1;
	}
	public class DynamicButtonZonePage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class LabelledButtonHostPage : System.Web.UI.Page {
		private PlaceHolder PlaceHolder1;
		/// <summary>
		/// A Label renders its Text as a span. While this field is null, setting its Text throws a
		/// NullReferenceException, so it must refer to a control first.
		/// </summary>
		private Label lblMessage;
		private Button Button1;
	}
	public class LabelledButtonZonePage : System.Web.UI.Page {
		private PlaceHolder PlaceHolder1;
		private Label Label1;
		private Button Button1;
	}
	public class ButtonSlotPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHostPage : System.Web.UI.Page {
		private Button btnLoadImage;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonZonePage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class PanelButtonHostPage : System.Web.UI.Page {
		private PlaceHolder PlaceHolder1;
		/// <summary>
		/// A Panel renders as a div around its child controls. Here it sits next to a PlaceHolder,
		/// giving the class two separate containers.
		/// </summary>
		private Panel Panel1;
		private Button Button1;
	}
	public class PanelButtonZonePage : System.Web.UI.Page {
		private PlaceHolder PlaceHolder1;
		private Panel Panel1;
		private Button btnLoadForm;
	}
	public class PanelButtonSlotPage : System.Web.UI.Page {
		private Button Button1;
		private Panel TableForm;
		private PlaceHolder PlaceHolder1;
	}
	public class PanelLabelButtonHostPage : System.Web.UI.Page {
		private Button Button1;
		private Panel TableForm;
		private PlaceHolder PlaceHolder1;
		private Label lblField1;
	}
	public class PanelLabelButtonArrayPage : System.Web.UI.Page {
		private Button Button1;
		private Panel TableForm;
		private PlaceHolder PlaceHolder1;
		/// <summary>
		/// This is an array of Label references rather than a single Label, and it starts null. It
		/// must be allocated with a length before use: for example, new Label[3] gives indexes 0 to
		/// 2. Each element of a new array is itself null, so every slot needs a Label before its
		/// members are touched.
		/// </summary>
		private Label[] Label1;
	}
	public class PanelLabelButtonZonePage : System.Web.UI.Page {
		private Button butnView;
		private Panel TableForm;
		private PlaceHolder PlaceHolder1;
		private Label lblResults;
	}
	public class ButtonHolderPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderSlotPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderZonePage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderAltPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderThirdPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderFourthPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderFifthPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderSixthPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderSeventhPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderEighthPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderNinthPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderTenthPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderEleventhPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class PagedButtonHolderPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
		/// <summary>
		/// An int field starts at zero, so an index read before any assignment points at position
		/// 0. A new page object is created for each request, so a value set here does not survive a
		/// postback on its own.
		/// </summary>
		private int _rowIndex;
	}
	public class PagedButtonHolderSizedPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
		private int _rowIndex;
		/// <summary>
		/// Paired with _rowIndex only in this class. Both start at zero, so a row and column pair
		/// read before assignment is (0, 0).
		/// </summary>
		private int _columnIndex;
	}
	public class ButtonHolderTwelfthPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderThirteenthPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderFourteenthPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderFifteenthPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderSixteenthPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderSeventeenthPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderEighteenthPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderNineteenthPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderTwentiethPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderTwentyFirstPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderTwentySecondPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderTwentyThirdPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderTwentyFourthPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderTwentyFifthPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class ButtonHolderTwentySixthPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class DropDownButtonHolderPage : System.Web.UI.Page {
		private PlaceHolder PlaceHolder1;
		/// <summary>
		/// A DropDownList exposes the chosen entry through SelectedIndex and SelectedValue. Reading
		/// either while this field is null throws, and a list with no items has no selected entry.
		/// </summary>
		private DropDownList drpdl;
		private Button Button1;
	}
	public class DropDownButtonHolderAltPage : System.Web.UI.Page {
		private PlaceHolder PlaceHolder1;
		private DropDownList drpdl;
		private Button Button1;
	}
	public class DropDownButtonHolderThirdPage : System.Web.UI.Page {
		private PlaceHolder PlaceHolder1;
		private DropDownList drpdl;
		private Button Button1;
	}
	public class DropDownButtonHolderFourthPage : System.Web.UI.Page {
		private PlaceHolder PlaceHolder1;
		private DropDownList drpdl;
		private Button Button1;
	}
	public class DropDownButtonHolderFifthPage : System.Web.UI.Page {
		private PlaceHolder PlaceHolder1;
		private DropDownList drpdl;
		private Button Button1;
	}
	public class DropDownButtonHolderSixthPage : System.Web.UI.Page {
		private PlaceHolder PlaceHolder1;
		private DropDownList drpdl;
		private Button Button1;
	}
	public class ButtonHolderTwentySeventhPage : System.Web.UI.Page {
		private Button Button1;
		private PlaceHolder PlaceHolder1;
	}
	public class DualButtonHolderPage : System.Web.UI.Page {
		private PlaceHolder PlaceHolder1;
		/// <summary>
		/// Two Button fields in one class. Each button raises its own Click event, so the class
		/// needs either a handler per button or one shared handler that tells them apart by its
		/// sender argument.
		/// </summary>
		private Button btnSubmit;
		private Button btnClear;
	}
	public class DualButtonHolderAltPage : System.Web.UI.Page {
		private PlaceHolder PlaceHolder1;
		private Button btnSubmit;
		private Button btnClear;
	}
	public class DualButtonHolderThirdPage : System.Web.UI.Page {
		private PlaceHolder PlaceHolder1;
		private Button btnSubmit;
		private Button btnClear;
	}
}
