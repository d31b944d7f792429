Imports System.Reflection
Imports Houkan2Bank

' Job 8 through frmPatientInfo's own code, on a form that is never shown.
<Collection("basADOdotNet")>
Public Class PatientInfoTests
    Inherits AdoTestBase

    <Fact>
    Public Sub Job8_PickedPatientsAccountFillsTheForm_ItsOwnFeeOrTheDefault()
        basHoukan2Bank.intKasanKingaku = 100
        basHoukan2Bank.intKokyakuNumber = 1
        For Each s In {"(1,'00000000000000000001','0009','100','2','7654321','ﾔﾏﾀﾞﾀﾛｳ',150,'2017/12/01','27','三井住友銀行','東京中央')",
                       "(2,'00000000000000000002','0005','001','1','1111111','ｻﾄｳﾊﾅｺ',NULL,'2017/04/01','10','三菱ＵＦＪ銀行','本店')"}
            Assert.Equal(0, basADOdotNet.Execute_Query_Compact("INSERT INTO 利用者口座 (利用者ID,顧客番号,銀行番号,支店番号,預金種目,口座番号,預金者名,加算額,開始日,引落し日,銀行名,支店名) VALUES " & s, 0))
        Next

        Using frm As New frmPatientInfo
            Dim Get_Data_Kouza As MethodInfo = GetType(frmPatientInfo).GetMethod("Get_Data_Kouza", BindingFlags.Instance Or BindingFlags.NonPublic)
            basHoukan2Bank.strNowkanjyaID = "1"
            Get_Data_Kouza.Invoke(frm, {"1"})
            Assert.Equal({"27", "0009", "100", "三井住友銀行 東京中央", "当座", "7654321", "ﾔﾏﾀﾞﾀﾛｳ", "00000000000000000001", "150", "1"},
                         {frm.txtHikiotoshiDay.Text, frm.txtBankCode.Text, frm.txtShitenCode.Text, frm.lbBank.Text, frm.cmbKoza.Text,
                          frm.txtKozaNumber.Text, frm.txtKozaName.Text, frm.txtUserNumber.Text, frm.txtKasanMoney.Text, frm.txtUpdate.Text})
            Assert.Equal(#12/1/2017#, frm.txtStartDay.Value)

            basHoukan2Bank.strNowkanjyaID = "2"
            Get_Data_Kouza.Invoke(frm, {"2"})
            Assert.Equal("100", frm.txtKasanMoney.Text)
        End Using
    End Sub

End Class
