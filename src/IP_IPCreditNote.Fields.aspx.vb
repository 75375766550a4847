Imports Cylaza.Mediware.CAS.Domain

Partial Public Class IP_IPCreditNote
    Inherits System.Web.UI.Page

    '''<summary>
    '''Head1 control.
    '''</summary>
    Protected WithEvents Head1 As Global.System.Web.UI.HtmlControls.HtmlHead

    '''<summary>
    '''ScriptManager1 control.
    '''</summary>
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager

    '''<summary>
    '''GenBtn control.
    '''</summary>
    Protected WithEvents GenBtn As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''saveserverbtn control.
    '''</summary>
    Protected WithEvents saveserverbtn As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''srchbtnservr control.
    '''</summary>
    Protected WithEvents srchbtnservr As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''srcbtcreditnote control.
    '''</summary>
    Protected WithEvents srcbtcreditnote As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''delebtcreditnote control.
    '''</summary>
    Protected WithEvents delebtcreditnote As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''hidDecimalcount control.
    '''</summary>
    Protected WithEvents hidDecimalcount As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidRoomTaxOnNet control.
    '''</summary>
    Protected WithEvents hidRoomTaxOnNet As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidServiceTaxOnNet control.
    '''</summary>
    Protected WithEvents hidServiceTaxOnNet As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidVisitTaxOnNet control.
    '''</summary>
    Protected WithEvents hidVisitTaxOnNet As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidSurgTopTaxOnNet control.
    '''</summary>
    Protected WithEvents hidSurgTopTaxOnNet As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidSurgBottomTaxOnNet control.
    '''</summary>
    Protected WithEvents hidSurgBottomTaxOnNet As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidLBTaxOnNet control.
    '''</summary>
    Protected WithEvents hidLBTaxOnNet As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidPharmTaxOnNet control.
    '''</summary>
    Protected WithEvents hidPharmTaxOnNet As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidTax control.
    '''</summary>
    Protected WithEvents hidTax As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidTaxReq control.
    '''</summary>
    Protected WithEvents hidTaxReq As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnUserShift control.
    '''</summary>
    Protected WithEvents hdnUserShift As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''txtdisdate control.
    '''</summary>
    Protected WithEvents txtdisdate As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtbillno control.
    '''</summary>
    Protected WithEvents txtbillno As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''srchimg control.
    '''</summary>
    Protected WithEvents srchimg As Global.System.Web.UI.HtmlControls.HtmlImage

    '''<summary>
    '''txtbillnoserver control.
    '''</summary>
    Protected WithEvents txtbillnoserver As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''txtsearchserver control.
    '''</summary>
    Protected WithEvents txtsearchserver As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''txttype control.
    '''</summary>
    Protected WithEvents txttype As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtcustmr control.
    '''</summary>
    Protected WithEvents txtcustmr As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtinsurance control.
    '''</summary>
    Protected WithEvents txtinsurance As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''cancelLBL control.
    '''</summary>
    Protected WithEvents cancelLBL As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''txtCopayCustomer control.
    '''</summary>
    Protected WithEvents txtCopayCustomer As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtpolicy control.
    '''</summary>
    Protected WithEvents txtpolicy As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtpolicyno control.
    '''</summary>
    Protected WithEvents txtpolicyno As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtscheme control.
    '''</summary>
    Protected WithEvents txtscheme As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''lblcancel control.
    '''</summary>
    Protected WithEvents lblcancel As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''hiddmcslno control.
    '''</summary>
    Protected WithEvents hiddmcslno As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidtype control.
    '''</summary>
    Protected WithEvents hidtype As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidcuscode control.
    '''</summary>
    Protected WithEvents hidcuscode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hiddocode control.
    '''</summary>
    Protected WithEvents hiddocode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidsaltncode control.
    '''</summary>
    Protected WithEvents hidsaltncode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidsex control.
    '''</summary>
    Protected WithEvents hidsex As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidipno control.
    '''</summary>
    Protected WithEvents hidipno As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidage control.
    '''</summary>
    Protected WithEvents hidage As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidricslno control.
    '''</summary>
    Protected WithEvents hidricslno As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidinsslno control.
    '''</summary>
    Protected WithEvents hidinsslno As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidTopInsslno control.
    '''</summary>
    Protected WithEvents hidTopInsslno As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidTopcucode control.
    '''</summary>
    Protected WithEvents hidTopcucode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidricscheme control.
    '''</summary>
    Protected WithEvents hidricscheme As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidsrslno control.
    '''</summary>
    Protected WithEvents hidsrslno As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hfcopabased control.
    '''</summary>
    Protected WithEvents hfcopabased As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidselricslno control.
    '''</summary>
    Protected WithEvents hidselricslno As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidCancelFlag control.
    '''</summary>
    Protected WithEvents hidCancelFlag As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hfreason control.
    '''</summary>
    Protected WithEvents hfreason As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''btntransblockitem control.
    '''</summary>
    Protected WithEvents btntransblockitem As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btnresetcontrols control.
    '''</summary>
    Protected WithEvents btnresetcontrols As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''hidtransblockflag control.
    '''</summary>
    Protected WithEvents hidtransblockflag As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''txtptno control.
    '''</summary>
    Protected WithEvents txtptno As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtptsaltn control.
    '''</summary>
    Protected WithEvents txtptsaltn As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtptname control.
    '''</summary>
    Protected WithEvents txtptname As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtage control.
    '''</summary>
    Protected WithEvents txtage As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtsex control.
    '''</summary>
    Protected WithEvents txtsex As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtadmdate control.
    '''</summary>
    Protected WithEvents txtadmdate As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtdischrgdate control.
    '''</summary>
    Protected WithEvents txtdischrgdate As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtdoctor control.
    '''</summary>
    Protected WithEvents txtdoctor As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtrefno control.
    '''</summary>
    Protected WithEvents txtrefno As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtrefdate control.
    '''</summary>
    Protected WithEvents txtrefdate As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''cmbpaytype control.
    '''</summary>
    Protected WithEvents cmbpaytype As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''txtremarks control.
    '''</summary>
    Protected WithEvents txtremarks As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtgramnt control.
    '''</summary>
    Protected WithEvents txtgramnt As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtdiscnt control.
    '''</summary>
    Protected WithEvents txtdiscnt As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtnetamnt control.
    '''</summary>
    Protected WithEvents txtnetamnt As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtTotTax control.
    '''</summary>
    Protected WithEvents txtTotTax As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtnoninsured control.
    '''</summary>
    Protected WithEvents txtnoninsured As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtcopaymnt control.
    '''</summary>
    Protected WithEvents txtcopaymnt As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtpatpay control.
    '''</summary>
    Protected WithEvents txtpatpay As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtcramnt control.
    '''</summary>
    Protected WithEvents txtcramnt As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtTopupamt control.
    '''</summary>
    Protected WithEvents txtTopupamt As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtTopupCredit control.
    '''</summary>
    Protected WithEvents txtTopupCredit As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''divTopup control.
    '''</summary>
    Protected WithEvents divTopup As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''txtcash control.
    '''</summary>
    Protected WithEvents txtcash As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtchq control.
    '''</summary>
    Protected WithEvents txtchq As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtcard control.
    '''</summary>
    Protected WithEvents txtcard As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''rptcrdetails control.
    '''</summary>
    Protected WithEvents rptcrdetails As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''MainTOTGROSS control.
    '''</summary>
    Protected WithEvents MainTOTGROSS As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''MainTOTDSC control.
    '''</summary>
    Protected WithEvents MainTOTDSC As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''MainTOTNETAMNT control.
    '''</summary>
    Protected WithEvents MainTOTNETAMNT As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtMainTotTax control.
    '''</summary>
    Protected WithEvents txtMainTotTax As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''hidMainTotTaxCH control.
    '''</summary>
    Protected WithEvents hidMainTotTaxCH As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidMainTotTaxCR control.
    '''</summary>
    Protected WithEvents hidMainTotTaxCR As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidMainCgst control.
    '''</summary>
    Protected WithEvents hidMainCgst As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidMainCgstCH control.
    '''</summary>
    Protected WithEvents hidMainCgstCH As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidMainCgstCR control.
    '''</summary>
    Protected WithEvents hidMainCgstCR As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidMainSgst control.
    '''</summary>
    Protected WithEvents hidMainSgst As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidMainSgstCH control.
    '''</summary>
    Protected WithEvents hidMainSgstCH As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidMainSgstCR control.
    '''</summary>
    Protected WithEvents hidMainSgstCR As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''rptroomrent control.
    '''</summary>
    Protected WithEvents rptroomrent As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''roomrentTOTDSC control.
    '''</summary>
    Protected WithEvents roomrentTOTDSC As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''roomrentTOTNETAMNT control.
    '''</summary>
    Protected WithEvents roomrentTOTNETAMNT As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''roomrentTOTCOPAY control.
    '''</summary>
    Protected WithEvents roomrentTOTCOPAY As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtRoomTotTaxSum control.
    '''</summary>
    Protected WithEvents txtRoomTotTaxSum As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''hidRoomTotTaxCHSum control.
    '''</summary>
    Protected WithEvents hidRoomTotTaxCHSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidRoomTotTaxCRSum control.
    '''</summary>
    Protected WithEvents hidRoomTotTaxCRSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidRoomTotCgst control.
    '''</summary>
    Protected WithEvents hidRoomTotCgst As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidRoomTotCgstCH control.
    '''</summary>
    Protected WithEvents hidRoomTotCgstCH As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidRoomTotCgstCR control.
    '''</summary>
    Protected WithEvents hidRoomTotCgstCR As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidRoomTotSgst control.
    '''</summary>
    Protected WithEvents hidRoomTotSgst As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidRoomTotSgstCH control.
    '''</summary>
    Protected WithEvents hidRoomTotSgstCH As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidRoomTotSgstCR control.
    '''</summary>
    Protected WithEvents hidRoomTotSgstCR As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''rptservices control.
    '''</summary>
    Protected WithEvents rptservices As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''servicesTOTDSC control.
    '''</summary>
    Protected WithEvents servicesTOTDSC As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''servicesTOTNETAMNT control.
    '''</summary>
    Protected WithEvents servicesTOTNETAMNT As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''servicesTOTCOPAY control.
    '''</summary>
    Protected WithEvents servicesTOTCOPAY As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtServicetaxsum control.
    '''</summary>
    Protected WithEvents txtServicetaxsum As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''hidServicetaxCHsum control.
    '''</summary>
    Protected WithEvents hidServicetaxCHsum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidServiceTaxCRsum control.
    '''</summary>
    Protected WithEvents hidServiceTaxCRsum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidServiceCgstSum control.
    '''</summary>
    Protected WithEvents hidServiceCgstSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidServiceCgstCHSum control.
    '''</summary>
    Protected WithEvents hidServiceCgstCHSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidServiceCgstCRSum control.
    '''</summary>
    Protected WithEvents hidServiceCgstCRSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidServiceSgstSum control.
    '''</summary>
    Protected WithEvents hidServiceSgstSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidServiceSgstCHSum control.
    '''</summary>
    Protected WithEvents hidServiceSgstCHSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidServiceSgstCRSum control.
    '''</summary>
    Protected WithEvents hidServiceSgstCRSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''rptvisit control.
    '''</summary>
    Protected WithEvents rptvisit As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''visitTOTDSC control.
    '''</summary>
    Protected WithEvents visitTOTDSC As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''visitTOTNETAMNT control.
    '''</summary>
    Protected WithEvents visitTOTNETAMNT As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''visitTOTCOPAY control.
    '''</summary>
    Protected WithEvents visitTOTCOPAY As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtVisitTotTaxSum control.
    '''</summary>
    Protected WithEvents txtVisitTotTaxSum As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''hidVisitTotTaxCHSum control.
    '''</summary>
    Protected WithEvents hidVisitTotTaxCHSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidVisitTotTaxCRSum control.
    '''</summary>
    Protected WithEvents hidVisitTotTaxCRSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidVisitCgstSum control.
    '''</summary>
    Protected WithEvents hidVisitCgstSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidVisitCgstCHSum control.
    '''</summary>
    Protected WithEvents hidVisitCgstCHSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidVisitCgstCRSum control.
    '''</summary>
    Protected WithEvents hidVisitCgstCRSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidVisitSgstSum control.
    '''</summary>
    Protected WithEvents hidVisitSgstSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidVisitSgstCHSum control.
    '''</summary>
    Protected WithEvents hidVisitSgstCHSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidVisitSgstCRSum control.
    '''</summary>
    Protected WithEvents hidVisitSgstCRSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''rptsurgTop control.
    '''</summary>
    Protected WithEvents rptsurgTop As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''surgtopTOTDSC control.
    '''</summary>
    Protected WithEvents surgtopTOTDSC As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''surgtopTOTNETAMNT control.
    '''</summary>
    Protected WithEvents surgtopTOTNETAMNT As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''surgtopTOTCOPAY control.
    '''</summary>
    Protected WithEvents surgtopTOTCOPAY As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtSurgeryTotTaxSum control.
    '''</summary>
    Protected WithEvents txtSurgeryTotTaxSum As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''hidSurgeryTotTaxCHSum control.
    '''</summary>
    Protected WithEvents hidSurgeryTotTaxCHSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidSurgeryTotTaxCRSum control.
    '''</summary>
    Protected WithEvents hidSurgeryTotTaxCRSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidSurgeryCgstSum control.
    '''</summary>
    Protected WithEvents hidSurgeryCgstSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidSurgeryCgstCHSum control.
    '''</summary>
    Protected WithEvents hidSurgeryCgstCHSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidSurgeryCgstCRSum control.
    '''</summary>
    Protected WithEvents hidSurgeryCgstCRSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidSurgerySgstSum control.
    '''</summary>
    Protected WithEvents hidSurgerySgstSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidSurgerySgstCHSum control.
    '''</summary>
    Protected WithEvents hidSurgerySgstCHSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidSurgerySgstCRSum control.
    '''</summary>
    Protected WithEvents hidSurgerySgstCRSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''rptsurgBottom control.
    '''</summary>
    Protected WithEvents rptsurgBottom As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''surgbtmTOTDSC control.
    '''</summary>
    Protected WithEvents surgbtmTOTDSC As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''surgbtmTOTNETAMNT control.
    '''</summary>
    Protected WithEvents surgbtmTOTNETAMNT As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''surgbtmTOTCOPAY control.
    '''</summary>
    Protected WithEvents surgbtmTOTCOPAY As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtsurgbtmTotTax control.
    '''</summary>
    Protected WithEvents txtsurgbtmTotTax As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''hidsurgbtmTotTaxCH control.
    '''</summary>
    Protected WithEvents hidsurgbtmTotTaxCH As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidsurgbtmTotTaxCR control.
    '''</summary>
    Protected WithEvents hidsurgbtmTotTaxCR As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidProcCgstSum control.
    '''</summary>
    Protected WithEvents hidProcCgstSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidProcCgstCHSum control.
    '''</summary>
    Protected WithEvents hidProcCgstCHSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidProcCgstCRSum control.
    '''</summary>
    Protected WithEvents hidProcCgstCRSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidProcSgstSum control.
    '''</summary>
    Protected WithEvents hidProcSgstSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidProcSgstCHSum control.
    '''</summary>
    Protected WithEvents hidProcSgstCHSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidProcSgstCRSum control.
    '''</summary>
    Protected WithEvents hidProcSgstCRSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''rptgeneralbill control.
    '''</summary>
    Protected WithEvents rptgeneralbill As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''generalTOTDSC control.
    '''</summary>
    Protected WithEvents generalTOTDSC As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''generalTOTNETAMNT control.
    '''</summary>
    Protected WithEvents generalTOTNETAMNT As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''generalTOTCOPAY control.
    '''</summary>
    Protected WithEvents generalTOTCOPAY As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtLBTaxSum control.
    '''</summary>
    Protected WithEvents txtLBTaxSum As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''hidLBTaxCHSum control.
    '''</summary>
    Protected WithEvents hidLBTaxCHSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidLBTaxCRSum control.
    '''</summary>
    Protected WithEvents hidLBTaxCRSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidLBCgstSum control.
    '''</summary>
    Protected WithEvents hidLBCgstSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidLBCgstCHSum control.
    '''</summary>
    Protected WithEvents hidLBCgstCHSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidLBCgstCRSum control.
    '''</summary>
    Protected WithEvents hidLBCgstCRSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidLBSgstSum control.
    '''</summary>
    Protected WithEvents hidLBSgstSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidLBSgstCHSum control.
    '''</summary>
    Protected WithEvents hidLBSgstCHSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidLBSgstCRSum control.
    '''</summary>
    Protected WithEvents hidLBSgstCRSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''rptpharmacy control.
    '''</summary>
    Protected WithEvents rptpharmacy As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''pharmTOTDSC control.
    '''</summary>
    Protected WithEvents pharmTOTDSC As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''pharmTOTNETAMNT control.
    '''</summary>
    Protected WithEvents pharmTOTNETAMNT As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''pharmTOTCOPAY control.
    '''</summary>
    Protected WithEvents pharmTOTCOPAY As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtxPharmTotTaxSum control.
    '''</summary>
    Protected WithEvents txtxPharmTotTaxSum As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''hidPharmTotTaxCHSum control.
    '''</summary>
    Protected WithEvents hidPharmTotTaxCHSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidPharmTotTaxCRSum control.
    '''</summary>
    Protected WithEvents hidPharmTotTaxCRSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidPharmCgstSum control.
    '''</summary>
    Protected WithEvents hidPharmCgstSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidPharmCgstCHSum control.
    '''</summary>
    Protected WithEvents hidPharmCgstCHSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidPharmCgstCRSum control.
    '''</summary>
    Protected WithEvents hidPharmCgstCRSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidPharmSgstSum control.
    '''</summary>
    Protected WithEvents hidPharmSgstSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidPharmSgstCHSum control.
    '''</summary>
    Protected WithEvents hidPharmSgstCHSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidPharmSgstCRSum control.
    '''</summary>
    Protected WithEvents hidPharmSgstCRSum As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''btnclose control.
    '''</summary>
    Protected WithEvents btnclose As Global.System.Web.UI.HtmlControls.HtmlInputSubmit

    '''<summary>
    '''UpdatePanel1 control.
    '''</summary>
    Protected WithEvents UpdatePanel1 As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''txtpatpayPOP control.
    '''</summary>
    Protected WithEvents txtpatpayPOP As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtcashPOP control.
    '''</summary>
    Protected WithEvents txtcashPOP As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtcheqPOP control.
    '''</summary>
    Protected WithEvents txtcheqPOP As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtcreditPOP control.
    '''</summary>
    Protected WithEvents txtcreditPOP As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtchqnoPOP control.
    '''</summary>
    Protected WithEvents txtchqnoPOP As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''cardnoPOP control.
    '''</summary>
    Protected WithEvents cardnoPOP As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtchqdatePOP control.
    '''</summary>
    Protected WithEvents txtchqdatePOP As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtcardnmPOP control.
    '''</summary>
    Protected WithEvents txtcardnmPOP As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtaccnoPOP control.
    '''</summary>
    Protected WithEvents txtaccnoPOP As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtexpdatePOP control.
    '''</summary>
    Protected WithEvents txtexpdatePOP As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtbanknmPOP control.
    '''</summary>
    Protected WithEvents txtbanknmPOP As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtauthcodePOP control.
    '''</summary>
    Protected WithEvents txtauthcodePOP As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''ddlSwipePOP control.
    '''</summary>
    Protected WithEvents ddlSwipePOP As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''popupdate control.
    '''</summary>
    Protected WithEvents popupdate As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''Srchbilldate control.
    '''</summary>
    Protected WithEvents Srchbilldate As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''Srchbillno control.
    '''</summary>
    Protected WithEvents Srchbillno As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''Srchptno control.
    '''</summary>
    Protected WithEvents Srchptno As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''Srchptname control.
    '''</summary>
    Protected WithEvents Srchptname As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''cmbinsr control.
    '''</summary>
    Protected WithEvents cmbinsr As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbcust control.
    '''</summary>
    Protected WithEvents cmbcust As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''rptsearch control.
    '''</summary>
    Protected WithEvents rptsearch As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''UpdatePanel2 control.
    '''</summary>
    Protected WithEvents UpdatePanel2 As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''txtreason control.
    '''</summary>
    Protected WithEvents txtreason As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''DdlAuthority control.
    '''</summary>
    Protected WithEvents DdlAuthority As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''form1 control.
    '''</summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' Fields declared with Dim at class level are Private to the page. ASP.NET builds a new page
    ''' object for every request, including postbacks and the partial postbacks raised through the
    ''' update panels. So this field and the other instance fields below are created afresh on
    ''' each request and carry nothing over from the previous one. Anything a later postback needs
    ''' has to be rebuilt in that request or read back from the posted controls.
    ''' </summary>
    Dim _genFun As New GenFunction
    ''' <summary>
    ''' Starts as Nothing on every request. Code that reads it before assigning it in the same
    ''' request gets Nothing, not the table filled during an earlier postback.
    ''' </summary>
    Dim dt As DataTable
    ''' <summary>
    ''' Like the other instance fields, this is created anew with each page object, so every
    ''' request has its own.
    ''' </summary>
    Dim crobj As New IPcreditnoteBLL
    ''' <summary>
    ''' Created per request, under the same rule as crobj above.
    ''' </summary>
    Private pharmacyBLL As New PharmacyBLL
    ''' <summary>
    ''' Because this field is Shared, there is one value per application domain, not one per page or
    ''' per user. Every request from every user reads and writes the same amount. Page_Load sets it
    ''' back to 0 at the start of each request, and GenBtn_Click adds up the uninsured refund in
    ''' it. It is also the only
    ''' Decimal among these amount fields, while the section copay fields below are Double.
    ''' </summary>
    Public Shared noinsured_amount As Decimal
    ''' <summary>
    ''' The refund rows GenBtn_Click collects, read again by saveserverbtn_Click on a later postback.
    ''' Shared like noinsured_amount, so it outlives the page object of the request that filled it.
    ''' </summary>
    Public Shared firstdt As New DataTable

    ''' <summary>
    ''' The fully qualified name refers to the same BillingBLL type that the Imports at the top
    ''' already makes available unqualified. It is created with each page object.
    ''' </summary>
    Dim billBLL As New Cylaza.Mediware.CAS.Domain.BillingBLL
    ''' <summary>
    ''' The hospital's decimal places, set in Page_Load. An Integer that is zero at the start of
    ''' every request until assigned.
    ''' </summary>
    Private decimalcount As Integer
    ''' <summary>
    ''' The seven copay fields below hold one figure per bill section: room rent, services, visits,
    ''' pharmacy, general, and the top and bottom surgery grids. Each is zero at the start of a
    ''' request, so a section not handled in the current request reads as 0. They are Double while
    ''' noinsured_amount is Decimal. Assigning a Double to a Decimal is a narrowing conversion,
    ''' which Option Strict On rejects without CDec. Double also stores most decimal fractions
    ''' approximately: 0.1 + 0.2 as Double is 0.30000000000000004, but as Decimal it is exactly 0.3.
    ''' Figures from the two types can therefore differ in the last places when compared or added
    ''' together.
    ''' </summary>
    Dim roomRentCopay As Double
    ''' <summary>
    ''' Services section figure. Zero until assigned in the current request, under the same Double
    ''' rules as roomRentCopay.
    ''' </summary>
    Dim serviceCopay As Double
    ''' <summary>
    ''' Visits section figure. Zero until assigned in the current request.
    ''' </summary>
    Dim visitCopay As Double
    ''' <summary>
    ''' Pharmacy section figure. Zero until assigned in the current request.
    ''' </summary>
    Dim pharmacyCopay As Double
    ''' <summary>
    ''' General bill section figure. Zero until assigned in the current request.
    ''' </summary>
    Dim generalCopay As Double
    ''' <summary>
    ''' Figure for the top surgery grid. It is kept apart from surgeryBottomCopay, so the two
    ''' surgery grids hold separate values and are not merged into one number here.
    ''' </summary>
    Dim surgeryTopCopay As Double
    ''' <summary>
    ''' Figure for the bottom surgery grid. Zero until assigned in the current request.
    ''' </summary>
    Dim surgeryBottomCopay As Double
    ''' <summary>
    ''' Starts as Nothing on every request, like dt. A table filled here during one postback is gone
    ''' on the next unless it is filled again.
    ''' </summary>
    Dim paramDT As DataTable
End Class
