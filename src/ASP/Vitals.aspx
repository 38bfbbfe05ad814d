<%@ Page Language="VB" EnableViewState="false" ValidateRequest="false" EnableEventValidation="false" Inherits="EMR_Vitals" %>
<%@ Register src="../UserControl/PatientHeader.ascx" tagname="PatientHeader" tagprefix="uc1" %>
<!DOCTYPE html PUBLIC  "-//W3C//DTD XHTML 1.0>



<head runat="server">
 <title>Responsive Single Page App With Bootstrap 3</title>
 <link href="../EMR/css/selectize.css" rel="stylesheet">
 <script src="../EMR/js/bootstrap.min.js" type="text/javascript"></script>
 <script src="../EMR/js/custom.min.js" type="text/javascript"></script>
</head>
<uc1:PatientHeader ID="PatientHeader1" runat="server" />

<link href="../css/bootstrap.min.css" rel="stylesheet" type="text/css" />




    <script type="text/javascript" language="javascript" >

        var calendarWidget;
        var Page_ClientValidate;
        var isBrowserIE = false;


        $(document).ready(function () {


            /* Make sure that navigation works even with "link/title sensitive elements" */
            $("div.navigation").hide();
            $("div.navigation div").hide();
            $("div.navigation").css("display", "none");
            $("div.navigation div").css("display", "none");
            $("div.navigation").css("visibility", "hidden");
            $("div.navigation div").css("visibility", "hidden");

            calendarWidget = new ASTCal2();
          
            var intial = $("#HdnPlanID").val();


            Page_ClientValidate = function () { }


        });
            


    </script>

     


<head runat="server">
      <link href="css/AccordionMenu.css" rel="stylesheet" />
    <link href="css/StyleSheet.css" rel="stylesheet" type="text/css" />
 
   <style type="text/css">
        .danger
        {
            background-color:#AF3879;
            background-repeat:no-repeat;
        }
         .outofrange
         {
            background-color:#FFFE00; 
         }
         a.imgEdit
        {
            border-color: Transparent;
        }
       
</style>   
  
           <script type="text/javascript">
             function Success() {


                LoadSMHistoryData();
            }
               $(document).ready(function () {
                 
            });
               function LoadSMHistoryData() {


            }
               function ShowPanel123() {

                   var e = document.getElementById("EmrDetails");
                   if (e.style.display !== "block")
                       e.style.display = "block";

                   var emrdetails = document.getElementById("EmrDetails1");
                   if (emrdetails.style.display !== "block")
                       emrdetails.style.display = "block";

                   var view1 = document.getElementById("view");
                   if (view1.style.display !== "block")
                       view1.style.display = "none";

              
               }

               function showhide() {
                 
                   var emrdetails = document.getElementById("view");
                   
                     
                   emrdetails.style.display = "block";
                   var view1 = document.getElementById("EmrDetails");
                   view1.style.display = "none";

               }
               function hidecontent() {
                 
                   if (d) {
                       var e = document.getElementById("view1");
                       if (e.style.display !== "block")
                           e.style.display = "block";
                   }

               }

               function SaveVitalSign() {

                   if (confirm('Are you want to save details ?')) {
                       document.getElementById("ctl00_ContentPlaceHolder1_btnSave").click();

                   }
               }

               $(function () {

                   $('#moTab-2').removeClass('div-selected');
                   $(".activeTabbutton").removeClass("div-selected");
                   $('#moTab-100').removeClass('div-selected');
                   $("#ctl00_ContentPlaceHolder1_divVitals").addClass('div-selected');
                   $(".activeTab1button").addClass("div-selected");
                   $('#ctl00_ContentPlaceHolder1_moTab-100').addClass('div-selected');



                   JumperForward();
               })

               function JumperForward() {

                   $("body").keypress(function (e) {

                       if (e.keyCode == 13) {


                           if (e.target.type.toLowerCase() != "textarea") {
                               var pS = e.target.tabIndex + 1;
                               $("[tabindex='" + pS + "']").focus();
                           }
                           else {
                               e.stopImmediatePropagation();
                               return false;
                           }
                       }

                   });

               }



               
                   function PasteCheck(sender, e) {

                       var TextBoxLength = document.getElementById(sender).value;

                       if (TextBoxLength) {
                           if (TextBoxLength.length > 65535)
                               window.setTimeout(function () { var ST = TextBoxLength.substring(0, 65530); document.getElementById(sender).value = ST + "..."; }, 3000);
                       }

                   }
                   

                   function KeyDownLogic(e) {

                       if (e.keyCode != 8 || e.keyCode != 46) {
                           if (e.srcElement.value.length >= 65535) {
                               e.preventDefault();

                           }

                       }
                   }
                   var Page_ClientValidate;
                   var IsIOS = (navigator.userAgent.match(/(iPad|iPhone|iPod)/g) ? true : false);


                   function PasteCheck1(sender, e) {

                       var TextBoxLength = document.getElementById(sender).value;

                       if (TextBoxLength) {
                           if (TextBoxLength.length > 65535)
                               window.setTimeout(function () { var ST = TextBoxLength.substring(0, 65530); document.getElementById(sender).value = ST + "..."; }, 3000);
                       }

                   }
                 
                   function KeyDownLogic1(e) {

                       if (e.keyCode != 8 || e.keyCode != 46) {
                           if (e.srcElement.value.length >= 65535) {
                               e.preventDefault();

                           }

                       }
                   }
                   var Page_ClientValidate;
                   var IsIOS = (navigator.userAgent.match(/(iPad|iPhone|iPod)/g) ? true : false);

                   function vitalrangecheck(TextValue, minval, maxval, Type,ID) {
                       var re = new RegExp();
                       re = /[0-9]/g;
                       var FinalStr = TextValue.match(re);
                       FinalStr = (!FinalStr) ? "" : FinalStr.toString();
                       var str = FinalStr.replace(/,/gi, "");

                       if (str.length != 0) {
                           if (parseFloat(str) < parseFloat(minval) || parseFloat(str) > parseFloat(maxval)) {
                               document.getElementById(Type).style["display"] = "inline";
                               $("#" + ID).css("background-color", "#FF9933");
                           }
                           else {
                               document.getElementById(Type).style["display"] = "none";
                               $("#" + ID).css("background-color", "white");
                           }
                       }
                       else {
                           document.getElementById(Type).style["display"] = "none";
                           $("#" + ID).css("background-color", "white");
                       }
                       return true;
                   }
                   function rangechecksmhx(str, minval, maxval, type) {

                       var re = new RegExp();
                       re = /[0-9]/g;
                       var FinalStr = MirrorHistoryText.value.match(re);
                       FinalStr = (!FinalStr) ? "" : FinalStr.toString();
                       var str = FinalStr.replace(/,/gi, "");
                       if (str.length != 0) {

                           if (str >= minval && str <= maxval) {
                               document.getElementById("ctl00_ContentPlaceHolder1_" + type).style["display"] = "none";
                           }
                           else {
                               document.getElementById("ctl00_ContentPlaceHolder1_" + type).style["display"] = "inline";
                           }
                       }
                       else {
                           document.getElementById("ctl00_ContentPlaceHolder1_" + type).style["display"] = "none";
                       }
                       return true;
                   }

                   function rangechecksmhxdoctor(str, minval, maxval, type) {

                       var re = new RegExp();
                       re = /[0-9]/g;
                       var FinalStr = LTDoctorHistoryText.value.match(re);
                       FinalStr = (!FinalStr) ? "" : FinalStr.toString();
                       var str = FinalStr.replace(/,/gi, "");
                       if (str.length != 0) {

                           if (str >= minval && str <= maxval) {
                               document.getElementById("ctl00_ContentPlaceHolder1_" + type).style["display"] = "none";
                           }
                           else {
                               document.getElementById("ctl00_ContentPlaceHolder1_" + type).style["display"] = "inline";
                           }
                       }
                       else {
                           document.getElementById("ctl00_ContentPlaceHolder1_" + type).style["display"] = "none";
                       }
                       return true;
                   }

                   function LoadEmdedDynamicControls() {


                       var src = 'Resp/EMR_Dynamic_ProcessDynamicResp.aspx?Allergyadd=3&ModeTypeadd=Treatment&AllergyId=ctl00_ContentPlaceHolder1_hidactivid&ModeTypeId=ctl00_ContentPlaceHolder1_hidModeType&ModeName=Vitals&ModeNameId=HidModeName&ExamtypeId=hidexam&TabNameId=Tabnames&Categoryname=hidcat&selecteditem=&ddlID=EMDID';

                       $('#iFrameDynamic').attr('src', src);
                   }

                   function LoadEmdedDynamicValues(pageid, hrefval) {

                       if (typeof hrefval != "undefined") {
                           var modeName;
                           var obj = {};


                           modeName = hrefval.replace(/.*ModeName=(.*?)&.*/g, "$1");

                           obj["ActivityID"] = "0";
                           obj["Type"] = "Vitals";
                           obj["PlanID"] = document.getElementById("ctl00_ContentPlaceHolder1_HdnPlanID").value;
                           obj["Action"] = "PopulateDynamicTextboxVitals";
                           obj["ModeName"] = modeName;
                           obj["ModeTypeId"] = "ctl00_ContentPlaceHolder1_hidModeType";
                           obj["ModeNameId"] = "HidModeName";
                           obj["ExamtypeId"] = "hidexam";
                           obj["categoryid"] = "hidcat";
                           obj["TabNameId"] = "Tabnames";
                           obj["AllergyID"] = "ctl00_ContentPlaceHolder1_hidactivid";
                           obj["AllergyAdd"] = "3";
                           obj["ModeTypeAdd"] = "Vitals";
                           obj["ModeNameValue"] = "Vitals Sign";
                           obj["ddlID"] = "EMDID";
                           obj["selecteditem"] = "";
                           PageMethods.LoadEmdedDynamicValues_vitals(obj, SucessLoadHistoryData);

                       }
                   }

                   function LoadValues() {
                       if (document.getElementById("ctl00_ContentPlaceHolder1_HeadN3") != null) {
                           var head3value = document.getElementById("ctl00_ContentPlaceHolder1_HeadN3").value;
                       }

                       var IntialA = $("#HdnPlanID").val();
                       $("#lblVitalPanic").hide();
                       document.getElementById("<%=lblvitalpanic1.ClientID%>").style.display = "none";
                        document.getElementById("<%=lblvitalpanic2.ClientID%>").style.display = "none";

                       eval($("#Intial123").val());
                       eval($("#Checked1234").val());
                       var doctorFname = $("#doctorFname").val();


                       if (!brEMRAccess) {


                           var Textarea = document.getElementById('ctl00_ContentPlaceHolder1_TxtAnaylis');

                           if (Textarea != null) {
                               Textarea.value = "Investigated ?\n Reading ?";

                           }
                           if (Textarea) {
                               Textarea.onfocus = function () {

                                   if (this.value == "Investigated ?\n Reading ?") {
                                       this.value = "";
                                   }
                               };
                           }
                           if (Textarea) {
                               Textarea.onkeyup = function () {

                                   if (this.value == "Investigated ?\n Reading ?") {
                                       this.value = "";
                                   }
                               };
                           }
                           if (Textarea) {
                               Textarea.onblur = function () {
                                   if (this.value.toLowerCase() == "") {
                                       this.value = "Investigated ?\n Reading ?";

                                   }

                               };
                           }
                           document.getElementById("ctl00_ContentPlaceHolder1_TxtAnaylis").value = doctorFname + "   :" + doctorFname;


                           if (!brEMRAccess) {
                               document.getElementById("<%=Fixed.ClientID%>").checked = true;
                           }
                       }


                       LoadEmdedDynamicControls();
                   }

                   function SucessCompleted() {

                   }

                   function SucessLoadHistoryData(result) {
                       var name = result.split(":");

                       var obj = eval("(" + result + ')');

                       $msgAlert(obj.Message);
                       BitAnHx = name[5];
                       $('#Intial123').val(name[3]);
                       $('#Checked1234').val(name[4]);

                   }

                
                  
                   


                   function radiochecked() {
                       var e = document.getElementById("ctl00_ContentPlaceHolder1_CSTMP");
                       e.checked = true;
                   }


                   var calendarWidget;
                   var isBrowserIE = false;

            </script>
                       
                    <div id="Div1" runat="server">
                            <script type="text/javascript" src="../js/jquery.min.js"></script>
                            <script type="text/javascript" src="../js/jquery.min.js"></script>
                            <script type="text/javascript" src="../js/jquery.dataTables.min.js"></script>
                        
                        <script src="js/html5.js"></script>
                        <script src="js/ResponsiveTabs.js" type="text/javascript"></script>

                        <link href="../EMR/css/jquery-ui.min.css" rel="stylesheet" type="text/css" />
                        <link href="js/responsive-tabs__default.css" rel="stylesheet" type="text/css" />
                    </div>                                        
                                                                        
                                                    <input id="Intial123" type="hidden" value="0" runat="server" />
                    <input id="Checked1234" type="hidden" value="0" runat="server" />
                    <input id="isTabClicked" type="hidden" value="0" runat="server" />
                    <input id="HdnSBarCode" type="hidden" value="0" runat="server" />
                    <input id="Hidden1" type="hidden" value="0" runat="server" />
                    <input id="Hidden2" type="hidden" value="0" runat="server" />
                    <input id="HdnSMRange" type="hidden" value="0" runat="server" />
                    <input id="HdnABPressRange" type="hidden" value="0" runat="server" />
                    <input id="HdnChktabvalue" type="hidden" value="0" runat="server" />
                    <input id="HdnHIPRange" type="hidden" value="0" runat="server" />
                    <input id="GrdnMasterId" type="hidden" value="0" runat="server" />
                    <input id="GrdnSERID" type="hidden" value="0" runat="server" />
                    <input id="HidDelSLNO" type="hidden" value="0" runat="server" />
                     <input id="Hidden3" type="hidden" value="0" runat="server" />
                    <input id="HidBCG" type="hidden" value="0" runat="server" />
                    <input id="hidvitalgrid" type="hidden" value="0" runat="server" />
                    <input id="hidvitalgridcolor" type="hidden" value="0" runat="server" />
                    <input id="Hidden4" type="hidden" value="0" runat="server" />
                    <input id="Hidden5" type="hidden" value="0" runat="server" />
<input type="hidden" id="hdnIsEmrResetApplicable" runat="server" />
 <input type="hidden" id="hdnIsEmdDynamicApplicable" runat="server" value="0" />
                   <html>
                         
                            <div id="iFrameApp"></div>
                            <asp:HiddenField ID="hdnEditConsent" runat="server"   />
                             

                           
                        </textarea>
                        <div id="EmrDetails" style="display: block; overflow: hidden; padding: 0px; padding-top: 5px;">

                            <table style="width: 100%; padding: 0px; margin: 0px; border-spacing: 0px;">

                                <tr>
                                    <td>
                                        <div id="W">
                                            <div class="tabs">
                                                <ul class="resp-tabs-list">

                                                    <li>Vitals
                                                    </li>
                                                    <li>Chart
                                                    </li>
                                                    <li>Notes
                                                    </li>


                                                </ul>
                                            </div>
<div class="resp-tabs-container" id="moTab-100">
    <div id="RULeft" style="width: 100%">
        <div id="ARSubT-1" class="ARSubT-Active" style="display: block">

<div class="ContentLeft">

<table cellpadding="0" cellspacing="0" border="0" width="100%">
                           
                            <tr style="display: block;">
                                <td>
                                    <div id="divVitals" onclick="radiochecked();">
                                      <table width="100%">
                                     

                                                 
                                            </td>
                                        </tr>
                                        <tr id="dvVitalSingType">
                                            <td colspan="5">
                                                 <hr style="margin-bottom: 0px; border-color: #336699;" />
                                                <div style="width: 100%; overflow: auto;" id="divVitalsSign">
                                                    
                                                  
                                                   <div id="dvVitalSignsGrid" runat="server">
                                                        
                                                   	 
                                                            <div id="dvPrintVitalSigns" style="width: 100%">
                                                               
                                                                

              
                        
                    </table>
                </td>
            </tr>
        </table>
  
    <asp:Content ID="UnscheduledLeft" ContentPlaceHolderID="cphUnscheduledLeft" runat="server">
    <form ID="form1" runat="server">
    <div id="Tabnames" style="display: none">
            <asp:DataList runat="server" ID="dlstTabNames" Width="100%">
                <ItemTemplate>
                    <asp:LinkButton ID="linknames" OnClientClick="return true;" CssClass="smrTab"
                        Style="cursor: pointer;" OnCommand="onTabButtonClick" CommandArgument='<%# Eval("SNO")%>'
                        runat="server"> <a id="moTab-<%#Container.ItemIndex+2 %>"  align="center" class="tabSystem " style="width:83px">  <%# Eval("HDR")%> </a></asp:LinkButton>
                   <input id="txtTemp<%#Container.ItemIndex+1 %>" type="hidden" value='<%#Eval("Active")%>' />
                    <input id="txtRFlag<%#Container.ItemIndex+1 %>" type="hidden" value='<%#Eval("RFLAG")%>' />
                </ItemTemplate>
            </asp:DataList>
        </div>
    <table style="height: 100%; border-spacing: 0px;" cellspacing="0" class="emr" id="voucher-table">
        <tr>
            <asp:ContentPlaceHolder ID="cphUnscheduledLeft1" runat="server">
            </asp:ContentPlaceHolder>
            <td style="width: 5px;">
            </td>
            <td id="RUTDVoucher" style="width:100%">
                <asp:ContentPlaceHolder ID="ContentPlaceHolder1" runat="server">
                
               
                </asp:ContentPlaceHolder>
            </td>
           
        </tr>
    </table>
   
    </form>
    </asp:Content>
  
    </html>
