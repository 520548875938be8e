using System;

namespace EMVCore.TorvovanTerminal.TLVParser
{
    namespace Parser
    {
        //Enums holding the tags in hex
        public enum TLVTag : uint
        {
            UNKNOWN = 0xffffffff,
            UNKNOWN_A = 0xdfa101,
            Pin_ENtry_Status = 0xdfa102,
            UNKNOWN_C = 0xdfae06,
            UNKNOWN_D = 0xdfae07,
            UNKNOWN_E = 0x63,
            UNKNOWN_F = 0x9a,
            UNKNOWN_G = 0x9f21,
            UNKNOWN_H = 0x80,
            UNKNOWN_I = 0x01,
            UNKNOWN_J = 0x30,
            UNKNOWN_K = 0x00,
            UNKNOWN_L = 0xdfa20a,
            UNKNOWN_M = 0x9f41,
            UNKNOWN_N = 0x9f45,
            UNKNOWN_O = 0x71,
            UNKNOWN_P = 0x72,
            UNKNOWN_Q = 0x91,
            Card_Status = 0x48,
            AID = 0x4f, //BER-TLV - Application Dedicated File (DF) Name        'The AID of the application file that was selected.'
            Application_Label = 0x50, //Binary - Application Label        'This is the name indicated on the card that is printed on the receipt'
            Track_2_Equivalent_Data = 0x57, //Compressed Numeric        This data contains the card account tagber, card expiration date, service code, 
                                            //Static   Fixed length, discretionary data, and if needed, padding.
            Application_Primary_Account_tagber_PAN = 0x5A, //BER-TLV - Application Primary Account tagber (PAN)           'The PAN of the application file that was selected'
            Cardholder_Name = 0x5f20, //Up to 26 characters ISO 8859
            Language_Preference = 0x5f2d, //Code: Variable 2 byte data - Language Preference            'This is an important tag that should be captured to print valid customer receipts'
            Application_Expiration_Date = 0x5f24, //Numeric YYMMDD
            Application_Effective_Date = 0x5f25, //Numeric YYMMDD
            Issuer_Country_Code = 0x5f28, //Numeric ISO 3166 
            Transaction_Currency_Code = 0x5f2a, //Numeric ISO 4217
            Service_Code = 0x5f30, //Service Code is a 3-digit data element (3 numeric)  Static  3 bytes fixed length 50
            Application_Primary_Account_tagber_PAN_Sequence_tagber = 0x5f34, //00-99
            Transaction_Currency_Exponent = 0x5f36,
            Application_Template = 0x61, //Contains 1 or more data objects relevant to an application directory entry according
                                         //to ISO/IEC 7816-5.
            FCI_Template = 0x6F, //Identifies the FCI template according to ISO/IEC 7816-5.
            Read_Record_response = 0x70, //Tag's and value's 
            Response_Message_Template_Format_2 = 0x77, //GPO Format 2

            Amount_Authorised_Binary = 0x81, //This data element indicates the authorized amount of  the transaction (excluding adjustments).'
            Application_Interchange_Profile = 0x82,
            DF_Name = 0x84, //Identifies the name of the DF as described in ISO/IEC 7816-4
            Issuer_Script_Command = 0x86, //Contains a command for transmissions to the ICC.
            Application_Priority_Indicator = 0x87,
            SFI = 0x88, //Short File Identifier (SFI) used to select an Application.
            Authorisation_Response_Code = 0x8a,
            Card_Risk_Management_Data_Object_List_1_CDOL1 = 0x8c,
            Card_Risk_Management_Data_Object_List_2_CDOL2 = 0x8d,
            Cardholder_Verification_Method_CVM_List = 0x8e, //'This defines the method of cardholder verification supported by the application'         
            Certification_Authority_Public_Key_Index = 0x8f,
            Issuer_Public_Key_Certificate = 0x90,
            Issuer_Public_Key_Remainder = 0x92,
            Signed_Static_Application_Data = 0x93,
            Application_File_Locator_AFL = 0x94, //AFL for the terminal readRecord
            Terminal_Verification_Results = 0x95,
            Transaction_Certificate_Data_Object_List_TDOL = 0x97,
            Transaction_Status_Information = 0x9b,
            Transaction_Type = 0x9c, //Indicates the type of financial transaction represented by the first two digits of ISO 8583:1987 Processing Code.
            Transaction_Information_Status_sale = 0x9c00,
            Transaction_Information_Status_cash = 0x9c01,
            Transaction_Information_Status_cashback = 0x9c09,
            Acquirer_Identifier = 0x9f01, //This Data element indicates the Acquirer Identifier.
            Amount_Authorised_tageric = 0x9f02,
            Amount_Other_tageric = 0x9f03,
            Amount_Other_Binary = 0x9f04,
            Application_Discretionary_Data = 0x9f05,
            Application_Identifier_AID_terminal = 0x9f06, //This element is included for POS systems that request application identifier (e.g. 
                                                           //for magstripe applications on ICCs.)'
            Application_Usage_Control = 0x9f07,//This defines the ability of card to perform cash transactions
            ICC_Application_Version_tagber = 0x9f08, //This defines the version of the payment system application
            Term_Application_Version_tagber = 0x9f09,
            Cardholder_Name_Extended = 0x9f0B,
            Issuer_Action_Code_Default = 0x9f0d,
            Issuer_Action_Code_Denial = 0x9f0e,
            Issuer_Action_Code_Online = 0x9f0f,
            Issuer_Application_Data = 0x9f10,
            Issuer_Code_Table_Index = 0x9f11,
            Application_Preferred_Name = 0x9f12, //Element indidcates the PB name for the application
            Last_Online_Application_Transaction_Counter_ATC_Register = 0x9f13,
            Lower_Consecutive_Offline_Limit = 0x9f14,
            Personal_Identification_tagber_PIN_Try_Counter = 0x9f17,
            Terminal_Country_Code = 0x9f1a, //ISO-3166-defined code
            Terminal_Floor_Limit = 0x9f1b, //Binary four byte amount.
            Terminal_ID = 0x9f1c, //Identifies the unique location of the terminal
            Interface_Device_Serial_tagber = 0x9f1e, //Identifies the unique serial number of the card reader.
            Track_1_Discretionary_Data = 0x9f1f,
            Track_2_Discretionary_Data = 0x9f20,
            Upper_Consecutive_Offline_Limit = 0x9f23,
            Application_Cryptogram = 0x9f26,
            Cryptogram_Information_Data = 0x9f27,
            ICC_PIN_Encipherment_Public_Key_Certificate = 0x9f2d,
            ICC_PIN_Encipherment_Public_Key_Exponent = 0x9f2e,
            ICC_PIN_Encipherment_Public_Key_Remainder = 0x9f2f,
            Issuer_Public_Key_Exponent = 0x9f32,
            Terminal_Capabilities = 0x9f33, //The capability of the terminal's hardware
            Cardholder_Verification_Method_CVM_Results = 0x9f34,
            Terminal_Type = 0x9f35, //This is the environment of the terminal, its communications capability, and its 
                                    //operational control
            Application_Transaction_Counter_ATC = 0x9f36, //The ATC will increment every transaction that is performed with the smart card.
            Unpredictable_tagber = 0x9f37,
            Processing_Options_Data_Object_List_PDOL = 0x9f38,
            Application_Reference_Currency = 0x9f3B,
            Terminal_Capabilities_Add = 0x9f40,
            Application_Currency_Code = 0x9f42,
            Application_Reference_Currency_Exponent = 0x9f43,
            Application_Currency_Exponent = 0x9f44,
            ICC_Public_Key_Certificate = 0x9f46,
            ICC_Public_Key_Exponent = 0x9f47,
            ICC_Public_Key_Remainder = 0x9f48,
            Dynamic_Data_Authentication_Data_Object_List_DDOL = 0x9f49,
            Static_Data_Authentication_Tag_List = 0x9f4a,
            Signed_Dynamic_Application_Data = 0x9f4b,
            ICC_Dynamic_tagber = 0x9f4c,
            Issuer_Script_Results = 0x9f5b,

            FCI_Proprietary_Template = 0xa5,

            File_Control_Information_FCI_Issuer_Discretionary_Data = 0xbf0c,

            Decision = 0xc0, //Indicates a specific decision made by the POS.
            Acquirer_Index = 0xc2,
            Status_Code = 0xc3, //Value returned for Transaction Outcome Response Code.
            Status_Text = 0xc4,
            PIN_Retry_Counter = 0xc5,
            Identifier = 0xdf0d,
            Cardholder_Verification_Status = 0xdf28,
            Version = 0xdf7f,
            Command_Data = 0xe0,
            Response_Data = 0xe1,
            Decision_Required = 0xe2,
            Transaction_Approved = 0xe3,
            Online_Authorisation_Required = 0xe4,
            Transaction_Declined = 0xe5,
            Terminal_Status_Changed = 0xe6,
            Configuration_Information = 0xed,
            Software_Information = 0xef, //BCD
            Terminal_Action_Code_DEFAULT = 0xff0d,
            Terminal_Action_Code_OFFLINE = 0xff0e,
            Terminal_Action_Code_ONLINE = 0xff0f,

            PIN_Digit_Status = 0xdfa201,
            PIN_Entry_Status = 0xdfa202,
            Configure_TRM_Stage = 0xdfa203,
            Configure_Application_Selection = 0xdfa204,
            Keyboard_Data = 0xdfa205,
            Secure_Prompt = 0xdfa206,
            Tagber_Format = 0xdfa207, //Data : 0001 - Numeric
            Tageric_Data = 0xdfa208,

            Battery_Data = 0xdfa209,
            Stream_Offset = 0xdfa301,
            Stream_Size = 0xdfa302,
            Stream_timeout = 0xdfa303,
            File_md5sum = 0xdfa304,

            P2PE_Status = 0xdfae01,
            SRED_Data = 0xdfae02,
            SRED_KSN = 0xdfae03,
            Online_PIN_Data = 0xdfae04,
            Online_PIN_KSN = 0xdfae05,
            Masked_Track_2 = 0xdfae22,
            ICC_Masked_Track_2 = 0xdfae57,
            Masked_PAN = 0xdfae5A,

            Transaction_Info_Status_bits = 0xdfdf00,
            Revoked_certificates_list = 0xdfdf01,
            Online_DOL = 0xdfdf02,
            Referral_DOL = 0xdfdf03,
            ARPC_DOL = 0xdfdf04,
            Reversal_DOL = 0xdfdf05,
            AuthResponse_DO = 0xdfdf06,
            PSE_Directory = 0xdfdf09,
            Threshold_Value_for_Biased_Random_Selection = 0xdfdf10,
            Target_Percentage_for_Biased_Random_Selection = 0xdfdf11,
            Maximum_Target_Percentage_for_Biased_Random_Selection = 0xdfdf12,
            Default_CVM = 0xdfdf13,
            Issuer_script_size_limit = 0xdfdf16,
            Log_DOL = 0xdfdf17,
            Partial_AID_Selection_Allowed = 0xe001,
            TAG_DF4B = 0xdf4b,
        }
    }
}
