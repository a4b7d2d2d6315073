
                            <fieldset>
                                <legend>Transfer from</legend>
                                <table width="100%" cellpadding="2" cellspacing="0">
                                    <tr>
                                        <td colspan="2">                                          
                                        </td>
                                    </tr>
                                    <tr>
                                        <td class="caption">Account to debit:</td>
                                        <td>                                                                                                                                                                                                                                                                                                                                                                                                                                                                         
                                        </td>
                                    </tr>
                                    <tr>
                                        <td class="caption">Amount:<span class="required">*</span></td>
                                        <td>                                                                                                                                                                                                                                                
                                        </td>
                                    </tr>
                                    <tr>
                                        <td class="caption">Remarks:<span class="required">*</span></td>
                                        <td>                                                                                                                                                                                                                                                
                                        </td>
                                    </tr>
                                </table>
                            </fieldset>                                                                                                                                                                                                  
                            <fieldset>
                                <legend>Transfer to</legend>
                                <table width="100%" cellpadding="2" cellspacing="0">
                                    <tr>
                                        <td colspan="2">   
                                        </td>
                                    </tr>
                                    <tr>
                                        <td class="caption">Account to credit:</td>
                                        <td>                                                                            
                            <fieldset>
                                <legend>Payment</legend>
                                <table width="100%" cellpadding="2" cellspacing="0">
                                    <tr>
                                        <td class="caption">Payment option:<span class="required">*</span></td>
                                        <td>                                                                          
                            <fieldset>
                                <legend>Schedule</legend>
                                <table width="100%" cellpadding="2" cellspacing="0">
                                    <tr>
                                        <td class="caption">Frequency:</td>
                                        <td>                                                                                                                                                                                                                                                  
                                        </td>
                                    </tr>
                                    <tr>
                                        <td class="caption">Schedule payment:</td>
                                        <td>                                                                                                                                                                                                                                                            
                                        </td>
                                    </tr>
                                    <tr>
                                        <td class="caption">Number of payments:<span class="required">*</span></td>
                                        <td>                                                                                                                                                                                                                                                                                  
                                        </td>
                                    </tr>
                                    <tr>
                                        <td class="caption">Start date:<span class="required">*</span></td>
                                        <td>                                                                                                                                                           ');
            var radios = gridView.getElementsByTagName('input');
            for (var i = 0; i < radios.length; i++) {
                if (radios[i].type == 'radio' && radios[i] != source) {
                    radios[i].checked = false;
                }
            }
            for (var k = 1; k < gridView.rows.length; k++) {
                if (gridView.rows[k].cells[0].getElementsByTagName('input')[0] == source) {
                                                                                                                                                                                                         document.getElementById('');
            var radios = gridView.getElementsByTagName('input');
            for (var i = 0; i < radios.length; i++) {
                if (radios[i].type == 'radio' && radios[i] != source) {
                    radios[i].checked = false;
                }
            }
            for (var k = 1; k < gridView.rows.length; k++) {
                if (gridView.rows[k].cells[0].getElementsByTagName('input')[0] == source) {
                                                                                                                                                                                                         document.getElementById('').innerHTML = gridView.rows[k].cells[1].innerHTML + " " + gridView.rows[k].cells[2].innerHTML;
                }
            }
        }

        function MaskMoney(e) {
            var code = e.which ? e.which : e.keyCode;
            return code < 32 || (code >= 48 && code <= 57) || code == 46;
        }
    </script>

    <div class="fundtransfer">
        <fieldset>
            <legend>Fund Transfer</legend>
            <table width="100%" cellpadding="4" cellspacing="0">
                <tr>
                    <td width="50%" valign="top">                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                  
                    </td>
                    <td width="50%" valign="top">                                                                                                                                                                                                                                                              
                    </td>
                </tr>
                <tr>
                    <td valign="top">                                                                                                                                                                                         
                    </td>
                    <td valign="top">                                                                                                                                                                                                                                          