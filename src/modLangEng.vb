''' <summary>
''' Holds the program's English user-interface text as one shared table that pairs string codes with
''' display strings. Menu captions, labels, prompts, dialog titles and error messages are kept here
''' under codes rather than written into forms, so other code can fetch text by code. Codes are
''' grouped by range: 0010 to 0036 cover menu captions, 03xx covers record query and editing, and
''' 90xx holds mostly messages and file-dialog titles. Because this is a VB Module, its public field
''' is shared by the whole program and can be used without naming the module.
''' </summary>
Module modLangEng
    ''' <summary>
    ''' The array is flat and alternates code and text: each even index holds a zero-padded
    ''' four-character code and the next odd index holds its text, so a lookup must step by two and
    ''' read index i + 1 when index i matches; for example "0002" at index 2 gives "English" at
    ''' index 3. Codes are strings, so code 2 matches only as "0002". Codes are not contiguous, some
    ''' texts repeat under different codes, and a few entries hold only "0" or "1". On Windows Forms
    ''' menus and labels, a single &amp; marks the next letter as an access key and &amp;&amp; shows
    ''' a literal ampersand.
    ''' </summary>
    Public g_arrLangEng() As String = New String() _
     {
        "0001", "&Language", _
        "0002", "English", _
        "0003", "Simplified Chinese", _
        "0004", "Traditional Chinese", _
        "0005", "Changes are not applied until restart of the program.", _
        "0010", "&File", _
        "0011", "&Save", _
        "0012", "E&xit", _
        "0020", "&Tools", _
        "0021", "Search for modules", _
        "0022", "Stop searching", _
        "0023", "Refresh COM ports & Ethernet", _
        "0024", "Refresh COM ports && Ethernet", _
        "0025", "Refresh COM ports", _
        "0030", "&Help", _
        "0031", "&Contents", _
        "0032", "C&ontents_CHT", _
        "0033", "&About me", _
        "0034", "About me", _
        "0036", "ALL Modules", _
        "0040", "For Windows XP, 2000, 2003, Vista, 7, 8, 10", _
        "0041", "Support the following controllers, modules and time switches", _
        "0042", "Controllers", _
        "0043", "10xx Series Modules", _
        "0044", "12xx Series Modules", _
        "0045", "18xx Series Modules", _
        "0046", "19xx Series Modules", _
        "0048", "3xxx Series Modules / Remote Controllers", _
        "0049", "48xx Series Time Switches", _
        "0050", "Support the following modules", _
        "0051", "Station ID (0~255)", _
        "0052", "Settings", _
        "0053", "Response Timeout", _
        "0054", "Baud Rate (bps)", _
        "0055", "From", _
        "0056", "To", _
        "0057", "Delay Between Polls", _
        "0058", "Available IP Addresses", _
        "0060", "Connection", _
        "0061", "Mode", _
        "0062", "Encryption", _
        "0063", "Password", _
        "0064", "Channel", _
        "0065", "IP Address", _
        "0066", "Mask", _
        "0067", "Tx Power", _
        "0070", "System Settings", _
        "0071", "Burn-out Signal", _
        "0072", "Analog I/O Type Code", _
        "0073", "Input Type Code", _
        "0074", "Output Type Code", _
        "0075", "Analog Input Type Code", _
        "0076", "Only digits and alphabetic characters are accepted.", _
        "0077", "Clear", _
        "0078", "Default", _
        "0079", "Miscellaneous", _
        "0100", "Controller Information", _
        "0101", "Historical Trends", _
        "0102", "Realtime Trends", _
        "0103", "Realtime trends", _
        "0104", "Realtime alarms", _
        "0110", "System Info", _
        "0111", "Tag Configuration", _
        "0112", "Digital", _
        "0113", "Analog", _
        "0114", "By Category", _
        "0115", "Function Block", _
        "0116", "Flag", _
        "0117", "Misc", _
        "0118", "Analog", _
        "0130", "Basic Information", _
        "0131", "Firmware", _
        "0132", "Serial Number", _
        "0133", "Temperature", _
        "0140", "Miscellaneous", _
        "0141", "LCM Control Register", _
        "0142", "Controller Fault Status", _
        "0143", "Scan Time Flag", _
        "0144", "Scan Cycle Time (ms)", _
        "0145", "Power On Hours (hr)", _
        "0146", "Power On Count", _
        "0147", "Downloading Number of Times", _
        "0150", "Redundancy", _
        "0151", "Condition", _
        "0152", "Operating Time (ms)", _
        "0153", "Status", _
        "0160", "System Status", _
        "0162", "When PWM and AB-Phase are enabled", _
        "0163", "simultaneously, AB-Phase takes priority.", _
        "0164", " PWM Enabled (will affect the output) ", _
        "0165", " AB-Phase Enabled (will affect the output) ", _
        "0170", "History Temperature", _
        "0171", "Min", _
        "0172", "Max", _
        "0173", "0", _
        "0180", "Temperature Protection Point", _
        "0181", "High", _
        "0182", "Low", _
        "0190", "Last Shutdown", _
        "0191", "Date", _
        "0192", "Time", _
        "0193", "0", _
        "0200", "Communication Ratio (1/min)", _
        "0201", "Port", _
        "0202", "Successful", _
        "0203", "Failed", _
        "0205", "1", _
        "0210", "Category", _
        "0211", "Primary Category", _
        "0212", "Description", _
        "0213", "Primary ID", _
        "0214", "Users can import the following settings from an ARControllerYYYYMMDD.mdb file", _
        "0215", "Record", _
        "0216", "Users can import the following settings from an ARController_53YYYYMMDD.mdb file", _
        "0217", "Secondary Category", _
        "0218", "Secondary ID", _
        "0219", "1", _
        "0220", "Tag", _
        "0221", "Alias", _
        "0222", "0", _
        "0223", "First", _
        "0224", "Previous", _
        "0225", "Next", _
        "0226", "Last", _
        "0227", "Confirm", _
        "0228", "0", _
        "0229", "Display", _
        "0230", "Input", _
        "0231", "Output", _
        "0232", "Address", _
        "0233", "Double click on cell for more information", _
        "0234", "More Information of Tag", _
        "0235", "Shift Registers", _
        "0236", "Value Format", _
        "0237", "Analog Values", _
        "0238", "Digital Values", _
        "0239", "0", _
        "0240", "Interval", _
        "0241", "Format", _
        "0250", "Type / Paint", _
        "0251", "Line", _
        "0252", "Column", _
        "0253", "Trends Information", _
        "0254", "The number of records to be displayed", _
        "0255", "Records displayed :", _
        "0256", "Analog Tags", _
        "0257", "The painting is completed.", _
        "0258", "Choose analog tags to be displayed", _
        "0259", "Paint", _
        "0260", "Item Selection(&S)", _
        "0261", "System Information", _
        "0262", "Input / Output", _
        "0263", "More Information of", _
        "0264", "Tag", _
        "0265", "Set Pens", _
        "0266", "I/O", _
        "0270", "Pen", _
        "0271", "Suspend", _
        "0272", "Running", _
        "0273", "Open audio files", _
        "0274", "Data :", _
        "0275", "Max :", _
        "0276", "Value :", _
        "0277", "Hi Alarm :", _
        "0278", "Lo Alarm :", _
        "0279", "High Alarm :", _
        "0280", "Low Alarm :", _
        "0281", "Realtime trend switch of Pen", _
        "0282", "Settings of Pen", _
        "0283", "Realtime alarm switch of Pen", _
        "0284", "More information of Pen", _
        "0285", "No more information.", _
        "0286", "0", _
        "0300", "Query", _
        "0301", "Add", _
        "0302", "Update", _
        "0303", "Delete", _
        "0304", "None", _
        "0306", "Are you sure to delete the record whose Description is", _
        "0307", "Are you sure to delete the record whose Tag is", _
        "0308", "0", _
        "0309", "The Tag field can not be blank.", _
        "0310", "The Descrption field can not be blank.", _
        "0311", "There is no data found.", _
        "0312", "Unable to delete records.", _
        "0313", "Unable to update records.", _
        "0314", "Unable to add records.", _
        "0315", "The Primary Category field must not be blank.", _
        "0316", "The Secondary Category field must not be blank.", _
        "0317", "The Alias field can not be blank.", _
        "0318", "The field can not be blank.", _
        "0319", "The value cannot be greater than", _
        "0490", "Factory Reset", _
        "0491", "This will reset the module.", _
        "0500", "Restore", _
        "0501", "Update", _
        "0502", "OK", _
        "0503", "Cancel", _
        "0504", "Write", _
        "0505", "Exit", _
        "0506", "Sync", _
        "0507", "Restore the settings of the controller's RTC", _
        "0508", "Update the controller's RTC", _
        "0509", "Synchronize the controller's RTC with PC's clock", _
        "0510", "More information", _
        "0511", "WiFi Settings", _
        "0512", "OK", _
        "0899", "The changes you made will be discarded.", _
        "0900", "Are you sure to exit ?", _
        "0901", "The searching is finished.", _
        "0902", "The searching is stopped.", _
        "0910", "Station :", _
        "0911", "Settings :", _
        "0912", "Search for modules", _
        "0913", "Polling", _
        "0914", "Disconnected", _
        "0920", "is disconnected", _
        "0921", "Stop polling", _
        "0922", "The module is in normal mode. Unable to update.", _
        "1000", "Station :", _
        "1003", "Baud Rate :", _
        "1004", "Parity :", _
        "1005", "Data Bit :", _
        "1006", "Stop Bit :", _
        "1007", "Protocol :", _
        "1008", "Firmware :", _
        "1010", "The Last Modified Time :", _
        "1011", "Comm Safety Flag :", _
        "1014", "Timeout Settings :", _
        "1020", "Digital Output", _
        "1021", "Digital Input", _
        "1022", "Analog Output", _
        "1023", "Analog Input", _
        "1024", "Digital Flag", _
        "1025", "Analog Flag", _
        "1030", "Digital Output (Hex)", _
        "1031", "Digital Input (Hex)", _
        "1032", "Analog Output (Hex)", _
        "1033", "Analog Input (Hex)", _
        "1034", "Change the value of analog output", _
        "1035", "The range of value : 0 ~ 1000", _
        "1036", "Range : ", _
        "1049", "1", _
        "1050", "Modbus Mapping", _
        "1051", "Comm. Fail Safe", _
        "1052", "Power-up Output", _
        "1053", "Analog Output Type", _
        "1054", "ID Code", _
        "1055", "Comm. Fail Safe", _
        "1056", "Power On Audio Output", _
        "1057", "Dongle Settings", _
        "1058", "Timer Settings", _
        "1059", "Controller Settings", _
        "1060", "Motor Type", _
        "1061", "2 Channel Step Motor", _
        "1062", "4 Channel DC Motor", _
        "1063", "1 Channel Step Motor, 2 Channel DC Motor", _
        "1064", " Settings", _
        "1065", "Step Motor Remote Control", _
        "1066", "DC Motor Remote Control", _
        "1067", "Step Motor", _
        "1068", "DC Motor", _
        "1069", " Channel", _
        "1070", "Detailed description of each column", _
        "1071", "Search data in database", _
        "1072", "Stop inserting data into database", _
        "1073", "Insert data into database", _
        "1074", "0", _
        "1080", "Insert this row into database or not", _
        "1081", "The ID of the module", _
        "1082", "The module name of the module", _
        "1083", "Polling or disconnected", _
        "1084", "Baud rate, parity bit, data bit and stop bit", _
        "1085", "Modbus RTU or ASCII", _
        "1086", "Has DI channels or not", _
        "1087", "The number of DI channels", _
        "1088", "The value of DI channels", _
        "1089", "Has DO channels or not", _
        "1090", "The number of DO channels", _
        "1091", "The value of DO channels", _
        "1092", "Communication Fail Safe Value", _
        "1093", "Power On Digital Output Value", _
        "1094", "Power On Analog Output Value", _
        "1099", "0", _
        "1100", "Database", _
        "1101", "Records", _
        "1102", "From (yyyy-mm-dd) + (hh-mm)", _
        "1103", "To (yyyy-mm-dd) + (hh-mm)", _
        "1104", "records", _
        "1120", "Query", _
        "1121", "Delete", _
        "1122", "Export data to Excel", _
        "1125", "0", _
        "1130", "Real Time Clock", _
        "1131", "Calibration :", _
        "1132", "sec/week", _
        "1133", "Weekday :", _
        "1134", "Year :", _
        "1135", "Month :", _
        "1136", "Day :", _
        "1137", "Time :", _
        "1138", "Circuit", _
        "1200", "Please input a valid IP.", _
        "1201", "Failed to connect to", _
        "1202", "Remote Server", _
        "1203", "IP Address", _
        "1204", "Port", _
        "1205", "Connect Timeout", _
        "1250", "RF Settings", _
        "1251", "Wait Time :", _
        "1252", "RF Group :", _
        "1253", "RF ID :", _
        "1254", "TX Power :", _
        "1255", "TX Channel :", _
        "1256", "Model :", _
        "1257", "Data Rate :", _
        "1258", "0 : min", _
        "1259", "Sync Time :", _
        "1301", "Play Mode :", _
        "1302", "Section :", _
        "1303", "Audio Settings :", _
        "1304", "Audio Panel", _
        "1500", "Non-ASCII characters are not supported.", _
        "1501", "Please enter password.", _
        "1502", "The password is not correct.", _
        "1503", "Station can not be blank.", _
        "1504", "Station can not be 0.", _
        "1505", "Remarks", _
        "1506", "Verification", _
        "1510", "Counter Setting Value", _
        "1511", "Timer Setting Value", _
        "1512", "Counter Current Value", _
        "1513", "Timer Current Value", _
        "1520", "Logical Program", _
        "1521", "Stop Control", _
        "1522", "Logic Gate Diagram", _
        "1525", "New", _
        "1526", "Open", _
        "1527", "Save", _
        "1528", "Save As", _
        "1529", "Switch Control", _
        "1530", "PC -> RF Module", _
        "1531", "RF Module -> PC", _
        "1532", "Project Contents", _
        "1540", "The RF module is running.", _
        "1541", "Unable to download.", _
        "1550", "The upload is finished.", _
        "1551", "The file is corrupted.", _
        "1552", "The download failed.", _
        "1553", "The download is finished.", _
        "1554", "The upload failed.", _
        "1555", "The upload is finished.", _
        "8996", "The settings are completed.", _
        "8997", "The remote controller is in sleep mode now.", _
        "8998", "This will restore the remote controller to factory default settings.", _
        "8999", "Timeout", _
        "9000", "Update successfully.", _
        "9001", "Timeout.", _
        "9002", "Can not find", _
        "9003", "You must install owc11.exe before running this program.", _
        "9004", "This program will be terminated automatically.", _
        "9005", "Press OK to install owc11.exe.", _
        "9006", "The installation of owc11.exe is canceled.", _
        "9007", "This will stop inserting data into the database and close the form.", _
        "9008", "This will close the form of the database.", _
        "9009", "Want to continue ?", _
        "9010", "Want to save the changes ?", _
        "9011", "This will stop inserting data into the database.", _
        "9012", "Inserting data into the database now.", _
        "9013", "Unable to insert data into the database when this form is closed.", _
        "9014", "is not a valid date.", _
        "9015", "Save Tree to File", _
        "9016", "Open MS Access File", _
        "9017", "Open Audio File", _
        "9018", "Open File", _
        "9019", "Save File", _
        "9020", "Save File As", _
        "9021", "Insert an Audio File to Table", _
        "9022", "Append an Audio File to Table", _
        "9023", "Disconnect to the database when this image is closed", _
        "9024", "Unable to export to Excel.", _
        "9025", "Exporting data to Excel is finished.", _
        "9026", "You can not select the same Access file.", _
        "9027", "The type of Modbus is not selected.", _
        "9028", "The starting station number cannot be greater than the ending station number.", _
        "9029", "The settings are not selected.", _
        "9030", "The baud rate is not selected.", _
        "9031", "Read only.", _
        "9032", "Please enter a number.", _
        "9033", "It is not a numeric number.", _
        "9034", "Please enter a number between", _
        "9035", "The module is disconnected.", _
        "9036", "Unable to write to module.", _
        "9037", "The format is [HHHH] where [H] stands for a hexadecimal digit.", _
        "9038", "The controller is disconnected.", _
        "9039", "The number of selected records is greater than 3000.", _
        "9040", "Please reset the query criterion.", _
        "9041", "You are going to delete", _
        "9042", "records", _
        "9043", "The serial number of the controller is changed.", _
        "9044", "1", _
        "9045", "This form will shutdown.", _
        "9046", "The data is inserting into database now.", _
        "9047", "The realtime scan is running now.", _
        "9048", "0", _
        "9049", "Operation aborted.", _
        "9050", "You can not select the ARController.mdb file.", _
        "9051", "The format of tags is as follows :", _
        "9052", "The Tag field starts with I follows a number between", _
        "9053", "The Tag field starts with Q follows a number between", _
        "9054", "The Tag field starts with M follows a number between", _
        "9055", "The Tag field starts with AI follows a number between", _
        "9056", "The Tag field starts with AQ follows a number between", _
        "9057", "The Tag field starts with AM follows a number between", _
        "9058", "exists in", _
        "9059", "Realtime trends are not running.", _
        "9060", "Alarms can not be activated.", _
        "9061", "Import Settings From Database", _
        "9062", "The contents of file", _
        "9063", "are empty.", _
        "9064", "are not correct.", _
        "9065", "The data cannot be recovered in this operation.", _
        "9066", "is not a corresponding file.", _
        "9067", "Please input the following values : ", _
        "9068", " or ", _
        "9071", "0" _
     }
End Module
