
                        </div>
                        <div class="clear"></div>
                        <div class="input_div">
                            <p>
                                Salutation</p>
                                                                    
                        </div>
                        <div class="clear"></div>
                        <div class="input_div">
                            <p>
                                Speciality</p>
                                                                    
                        </div>
                        <div class="clear"></div>
                        <div class="input_div">
                            <p>
                                Ref.Hospital</p>
                                                                                              
                        </div>
                        <div class="input_div">
                                                                                                                                                                                       
                            <label for="chkReVisit" style="padding-left: 5px;">
                                Revisit</label>
                        </div>
                        <div class="clear"></div>
                        <div id="divBtns">
                                                                                                                                                                                                        
                            <div class="clear"></div>
                        </div>
                    </div>
                                                                                                                                                             
                <div id="ColumnDiv">
                    <div class="ColumnPopup">
                        <div class="popup_header">
                            Show/Hide Columns
                                                                                                                                                                                                                                                                                                                                                                                                              
                        </div>
                    <table class="ColumnTable">
                        <tr>
                            <td>
                                                                                                                                                        
                            </td>
                            <td>
                                <label for="ptvisitDate">Visit Date</label>
                            </td>
                            <td>
                                                                            
                            </td>
                            <td>
                                <label for="ptDoctor">Doctor</label>
                            </td>
                            <td>
                                                                                 
                            </td>
                            <td>
                                <label for="ptid">Patient ID</label>
                            </td>
                            <td>
                                                                            
                            </td>
                            <td>
                                <label for="ptName">Patient Name</label>
                            </td>
                            <td>
                                                                            
                            </td>
                            <td>
                                <label for="ptGender">Gender</label>
                            </td>
                        </tr>
                        <tr>
                            <td>
                                                                              
                            </td>
                            <td>
                                <label for="ptAge">Age</label>
                            </td>
                            <td>
                                                                            
                            </td>
                            <td>
                                <label for="ptPolicy">Policy#</label>
                            </td>
                            <td>
                                                                            
                            </td>
                            <td>
                                <label for="ptPoPeriod">Policy Period</label>
                            </td>
                            <td>
                                                                            
                            </td>
                            <td>
                                <label for="ptPhone">Phone Number</label>
                            </td>
                            <td>
                                                                     
                            </td>
                            <td>
                                <label for="ptMobile">Mobile</label>
                            </td>
                        </tr>
                        <tr>
                            <td>
                                                                              
                            </td>
                            <td>
                                <label for="ptEId">Employee ID</label>
                            </td>
                            <td>
                                                                            
                            </td>
                            <td>
                                <label for="ptOccu">Occupation</label>
                            </td>
                            <td>
                                                                            
                            </td>
                            <td>
                                <label for="ptInsur">Insurance</label>
                            </td>
                            <td>
                                                                            
                            </td>
                            <td>
                                <label for="ptAORD">Appointment/Direct</label>
                            </td>
                            <td>
                                                                            
                            </td>
                            <td>
                                <label for="ptToken">Token#</label>
                            </td>
                        </tr>
                        <tr>
                            <td>
                                                                              
                            </td>
                            <td>
                                <label for="ptApTime">Appointment Time</label>
                            </td>
                            <td>
                                                                            
                            </td>
                            <td>
                                <label for="ptEmail">Email</label>
                            </td>
                            <td>
                                                                            
                            </td>
                            <td>
                                <label for="chkGuardian">Guardian</label>
                            </td>
                            <td>
                                                                            
                            </td>
                            <td>
                                <label for="chkDrRoom">Consulting Room</label>
                            </td>
                        </tr>
                        <tr>
                            <td>
                                                                              
                            </td>
                            <td>
                                <label for="chkSpeciality">Speciality</label>
                            </td>
                            <td>
                                                                            
                            </td>
                            <td>
                                <label for="chkRefDoctor">Ref.Doctor</label>
                            </td>
                        </tr>
                    </table>
                                                                                                          
    <div id="divMessage"></div>
    <div id="divMain">
                                                                                                                                                                                                                <!DOCTYPE html>
<html>
<head>
    <meta charset="utf-8" />
    <title>OP Visit Search</title>
    <link rel="stylesheet" href="/javascript/jquery-ui/themes/base/jquery-ui.min.css" />
    <script src="/javascript/jquery/jquery.min.js"></script>
    <script src="/javascript/jquery-ui/jquery-ui.min.js"></script>
    <style>
        body { font-family: Arial, Helvetica, sans-serif; font-size: 13px; margin: 0; padding: 0 10px; }
        .input_div { float: left; width: 25%; box-sizing: border-box; padding: 4px 8px; }
        .input_div p { margin: 0 0 3px 0; font-weight: bold; }
        .input_single, .input_single2 { width: 93%; box-sizing: border-box; height: 26px; }
        .Mandatory { border: 1px solid #c33; }
        .clear { clear: both; }
        #divBtns { padding: 10px 8px; }
        #divMessage { display: none; padding: 6px; background: #ffd; border: 1px solid #cc9; }
        .divLoadStatus { position: fixed; top: 10px; right: 10px; padding: 6px; background: #ffd; border: 1px solid #cc9; }
        #ColumnDiv { display: none; position: fixed; top: 60px; left: 50%; width: 760px; margin-left: -380px;
            background: #fff; border: 1px solid #999; z-index: 100; }
        .ColumnPopup { position: relative; padding: 8px; }
        .popup_header { font-weight: bold; padding: 8px 70px 8px 0; }
        #btnClose img { width: 16px; height: 16px; border: 1px solid #999; cursor: pointer; }
        .ftr_btn { list-style: none; margin: 0; padding: 0; }
        .ftr_btn li { display: inline-block; margin-left: 6px; }
        .CommonTable th { background: #5a9dc5; color: #fff; text-align: left; }
        .CommonTable td, .CommonTable th { padding: 4px; border-bottom: 1px solid #ccc; white-space: nowrap; }
        .pgr table td { padding: 0 4px; }
    </style>
    <script>
        // Date pickers on the two visit dates, written day/month/year as the server reads them.
        function calender() {
            $('#txtFrmVisit, #txtToVisit').datepicker({ dateFormat: 'dd/mm/yy', changeMonth: true, changeYear: true });
        }

        function ShowError(title, message) {
            $('<div></div>').text(message).dialog({
                title: title, modal: true,
                buttons: { OK: function () { $(this).dialog('close'); } },
                close: function () { $(this).remove(); }
            });
        }

        // Lets digits and control keys through a keypress.
        function numOnly(e) {
            var key = e.which || e.keyCode;
            return key < 32 || (key >= 48 && key <= 57);
        }

        // Bound to the document so that they outlive the update panel's refreshes.
        $(document).on('click', '#btnViewColumn', function () { $('#ColumnDiv').show(); });
        $(document).on('click', '#btnClose', function () { $('#ColumnDiv').hide(); });
        $(document).on('click', '#imgViewSearch', function () {
            $('#SearchListDiv, #ColumnDiv, #divdemmy').hide();
            $('#PatientSearch, #divBtns').show();
        });
    </script>
</head>
<body>
                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                  