using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Logic;

namespace GUI
{
	public partial class ServiceContractEntry_ClientInfo_OBDAVIO : UserControl
	{
		internal virtual Label Label11
		{
			get
			{
				return _Label11;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label11 = value;
			}
		}

		internal virtual Label Label9
		{
			get
			{
				return _Label9;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label9 = value;
			}
		}

		internal virtual Label Label8
		{
			get
			{
				return _Label8;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label8 = value;
			}
		}

		internal virtual Label Label7
		{
			get
			{
				return _Label7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label7 = value;
			}
		}

		internal virtual TextBox txtContact2
		{
			get
			{
				return _txtContact2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtContact2 = value;
			}
		}

		internal virtual TextBox txtContact1Zip
		{
			get
			{
				return _txtContact1Zip;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtContact1Zip = value;
			}
		}

		internal virtual HintedComboBox ddlContact1State
		{
			get
			{
				return _ddlContact1State;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ddlContact1State = value;
			}
		}

		internal virtual TextBox txtContact1City
		{
			get
			{
				return _txtContact1City;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtContact1City = value;
			}
		}

		internal virtual TextBox txtContact1Address
		{
			get
			{
				return _txtContact1Address;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtContact1Address = value;
			}
		}

		internal virtual TextBox txtContact1Email
		{
			get
			{
				return _txtContact1Email;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtContact1Email = value;
			}
		}

		internal virtual OptionallyMaskedTextBox txtContact1Phone3
		{
			get
			{
				return _txtContact1Phone3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtContact1Phone3 = value;
			}
		}

		internal virtual OptionallyMaskedTextBox txtContact1Phone2
		{
			get
			{
				return _txtContact1Phone2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtContact1Phone2 = value;
			}
		}

		internal virtual OptionallyMaskedTextBox txtContact1Phone1
		{
			get
			{
				return _txtContact1Phone1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtContact1Phone1 = value;
			}
		}

		internal virtual TextBox txtContact1
		{
			get
			{
				return _txtContact1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtContact1 = value;
			}
		}

		internal virtual Button btnEnable
		{
			get
			{
				return _btnEnable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = btnEnable_Click;
				Button button = _btnEnable;
				if (button != null)
				{
					button.Click -= value2;
				}

				_btnEnable = value;
				button = _btnEnable;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual Validator validator
		{
			get
			{
				return _validator;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_validator = value;
			}
		}

		internal virtual Label Label24
		{
			get
			{
				return _Label24;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label24 = value;
			}
		}

		internal virtual TextBox txtUSDOTPIN
		{
			get
			{
				return _txtUSDOTPIN;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtUSDOTPIN = value;
			}
		}

		internal virtual TextBox txtFMCSAPassword
		{
			get
			{
				return _txtFMCSAPassword;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtFMCSAPassword = value;
			}
		}

		internal virtual Label Label25
		{
			get
			{
				return _Label25;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label25 = value;
			}
		}

		internal virtual TextBox txtFMCSAUsername
		{
			get
			{
				return _txtFMCSAUsername;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtFMCSAUsername = value;
			}
		}

		internal virtual Label Label28
		{
			get
			{
				return _Label28;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label28 = value;
			}
		}

		internal virtual TextBox txtSplitMileageWith
		{
			get
			{
				return _txtSplitMileageWith;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSplitMileageWith = value;
			}
		}

		internal virtual Label Label27
		{
			get
			{
				return _Label27;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label27 = value;
			}
		}

		internal virtual TextBox txtMileageBillFrom
		{
			get
			{
				return _txtMileageBillFrom;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtMileageBillFrom = value;
			}
		}

		internal virtual Label Label26
		{
			get
			{
				return _Label26;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label26 = value;
			}
		}

		internal virtual Label Label37
		{
			get
			{
				return _Label37;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label37 = value;
			}
		}

		internal virtual NumericTextbox txtProjectedMiles
		{
			get
			{
				return _txtProjectedMiles;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtProjectedMiles = value;
			}
		}

		internal virtual TextBox txtActiveVehicles_Trailers
		{
			get
			{
				return _txtActiveVehicles_Trailers;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtActiveVehicles_Trailers = value;
			}
		}

		internal virtual Label Label45
		{
			get
			{
				return _Label45;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label45 = value;
			}
		}

		internal virtual TextBox txtDbaName
		{
			get
			{
				return _txtDbaName;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtDbaName = value;
			}
		}

		internal virtual TextBox txtContact2Title
		{
			get
			{
				return _txtContact2Title;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtContact2Title = value;
			}
		}

		internal virtual TextBox txtContact1Title
		{
			get
			{
				return _txtContact1Title;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtContact1Title = value;
			}
		}

		internal virtual HintedComboBox ddlContact1Phone3
		{
			get
			{
				return _ddlContact1Phone3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ddlContact1Phone3 = value;
			}
		}

		internal virtual HintedComboBox ddlContact1Phone2
		{
			get
			{
				return _ddlContact1Phone2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ddlContact1Phone2 = value;
			}
		}

		internal virtual HintedComboBox ddlContact1Phone1
		{
			get
			{
				return _ddlContact1Phone1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ddlContact1Phone1 = value;
			}
		}

		internal virtual HintedComboBox ddlContact2Phone3
		{
			get
			{
				return _ddlContact2Phone3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ddlContact2Phone3 = value;
			}
		}

		internal virtual HintedComboBox ddlContact2Phone2
		{
			get
			{
				return _ddlContact2Phone2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ddlContact2Phone2 = value;
			}
		}

		internal virtual HintedComboBox ddlContact2Phone1
		{
			get
			{
				return _ddlContact2Phone1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ddlContact2Phone1 = value;
			}
		}

		internal virtual Label Label48
		{
			get
			{
				return _Label48;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label48 = value;
			}
		}

		internal virtual CommodityHauledControl ctlCommodityHauled
		{
			get
			{
				return _ctlCommodityHauled;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = ctlCommodityHauled_Load;
				CommodityHauledControl commodityHauledControl = _ctlCommodityHauled;
				if (commodityHauledControl != null)
				{
					commodityHauledControl.Load  -=  value2;
				}

				_ctlCommodityHauled = value;
				commodityHauledControl = _ctlCommodityHauled;
				if (commodityHauledControl != null)
				{
					commodityHauledControl.Load  +=  value2;
				}
			}
		}

		internal virtual Label Label49
		{
			get
			{
				return _Label49;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label49 = value;
			}
		}

		internal virtual NumericTextbox txtLoadMinutes
		{
			get
			{
				return _txtLoadMinutes;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtLoadMinutes = value;
			}
		}

		internal virtual NumericTextbox txtLoadHours
		{
			get
			{
				return _txtLoadHours;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtLoadHours = value;
			}
		}

		internal virtual Label Label39
		{
			get
			{
				return _Label39;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label39 = value;
			}
		}

		internal virtual NumericTextbox txtTravelMinutes
		{
			get
			{
				return _txtTravelMinutes;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTravelMinutes = value;
			}
		}

		internal virtual NumericTextbox txtTravelHours
		{
			get
			{
				return _txtTravelHours;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTravelHours = value;
			}
		}

		internal virtual CheckBox chkIsAgency
		{
			get
			{
				return _chkIsAgency;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_chkIsAgency = value;
			}
		}

		internal virtual PermissionButton btnSave
		{
			get
			{
				return _btnSave;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = btnSave_Click_1;
				PermissionButton permissionButton = _btnSave;
				if (permissionButton != null)
				{
					permissionButton.Click -= value2;
				}

				_btnSave = value;
				permissionButton = _btnSave;
				if (permissionButton != null)
				{
					permissionButton.Click += value2;
				}
			}
		}

		internal virtual Label lblDocsToBeSorted
		{
			get
			{
				return _lblDocsToBeSorted;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lblDocsToBeSorted = value;
			}
		}

		internal virtual CheckBox chkReviewPortalDocs
		{
			get
			{
				return _chkReviewPortalDocs;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_chkReviewPortalDocs = value;
			}
		}

		internal virtual Button btnMarkAllDocsReviewed
		{
			get
			{
				return _btnMarkAllDocsReviewed;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = btnMarkAllDocsReviewed_Click;
				Button button = _btnMarkAllDocsReviewed;
				if (button != null)
				{
					button.Click -= value2;
				}

				_btnMarkAllDocsReviewed = value;
				button = _btnMarkAllDocsReviewed;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual CheckBox chkFMCSAAutoEnabled
		{
			get
			{
				return _chkFMCSAAutoEnabled;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_chkFMCSAAutoEnabled = value;
			}
		}

		internal virtual TextBox txtFMCSALastRun
		{
			get
			{
				return _txtFMCSALastRun;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtFMCSALastRun = value;
			}
		}

		internal virtual DateTimePicker dtFMCSAStartDate
		{
			get
			{
				return _dtFMCSAStartDate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_dtFMCSAStartDate = value;
			}
		}

		internal virtual Label Label50
		{
			get
			{
				return _Label50;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label50 = value;
			}
		}

		internal virtual Label Label51
		{
			get
			{
				return _Label51;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label51 = value;
			}
		}

		internal virtual TextBox txtZip
		{
			get
			{
				return _txtZip;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtZip = value;
			}
		}

		internal virtual HintedComboBox ddlState
		{
			get
			{
				return _ddlState;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ddlState = value;
			}
		}

		internal virtual TextBox txtCity
		{
			get
			{
				return _txtCity;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtCity = value;
			}
		}

		internal virtual Label Label52
		{
			get
			{
				return _Label52;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label52 = value;
			}
		}

		internal virtual Label Label53
		{
			get
			{
				return _Label53;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label53 = value;
			}
		}

		internal virtual Label Label54
		{
			get
			{
				return _Label54;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label54 = value;
			}
		}

		internal virtual Label Label55
		{
			get
			{
				return _Label55;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label55 = value;
			}
		}

		internal virtual TextBox txtAddress2
		{
			get
			{
				return _txtAddress2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAddress2 = value;
			}
		}

		internal virtual TextBox txtAddress1
		{
			get
			{
				return _txtAddress1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAddress1 = value;
			}
		}

		internal virtual TextBox txtBillTo
		{
			get
			{
				return _txtBillTo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtBillTo = value;
			}
		}

		internal virtual Label Label56
		{
			get
			{
				return _Label56;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label56 = value;
			}
		}

		internal virtual Label Label57
		{
			get
			{
				return _Label57;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label57 = value;
			}
		}

		internal virtual HintedComboBox ddlCarrierOperation
		{
			get
			{
				return _ddlCarrierOperation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ddlCarrierOperation = value;
			}
		}

		internal virtual OperationClassificationControl ctlOperationClassification
		{
			get
			{
				return _ctlOperationClassification;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ctlOperationClassification = value;
			}
		}

		internal virtual TextBox txtTCSFMCSAPassword
		{
			get
			{
				return _txtTCSFMCSAPassword;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTCSFMCSAPassword = value;
			}
		}

		internal virtual TextBox txtTCSFMCSAUserName
		{
			get
			{
				return _txtTCSFMCSAUserName;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTCSFMCSAUserName = value;
			}
		}

		internal virtual TextBox txtEin
		{
			get
			{
				return _txtEin;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtEin = value;
			}
		}
		public OnValidationDelegate onValidation
		{
			get
			{
				return _onValidation;
			}
			set
			{
				_onValidation = value;
			}
		}
		private Logic.CommodityHauled.DataEventing _eventsCH
		{
			get 
			{ 
				return __eventsCH;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				__eventsCH = value;
			}
		}				
		
		private Logic.OperationClassification.DataEventing _eventsOC
		{
			get 
			{ 
				return __eventsOC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				__eventsOC = value;
			}
		}
	}
}
