Namespace Localization

''' <summary>
''' The program's texts and the names it hands to other programs, one function a number.
''' </summary>
Public Class StringTable

    ''' <summary>
    ''' Every function in this class takes no input and returns one fixed value, so its result is
    ''' the same on each call and may be cached. The number in a name is only a key: functions with
    ''' neighbouring numbers need not belong together. Several numbers return identical text, but
    ''' each is its own function, so editing one leaves the others as they were.
    ''' </summary>
    Public Shared Function GetString1() As String
        Return "File"
    End Function

    Public Shared Function GetString2() As String
        Return "Add files..."
    End Function

    Public Shared Function GetString3() As String
        Return "Add folder..."
    End Function

    Public Shared Function GetString4() As String
        Return "Export report..."
    End Function

    Public Shared Function GetString5() As String
        Return "Export statistics..."
    End Function

    Public Shared Function GetString6() As String
        Return "List"
    End Function

    ''' <summary>
    ''' Same text as GetString843; the two are separate functions, so changing one does not change
    ''' the other.
    ''' </summary>
    Public Shared Function GetString7() As String
        Return "Count"
    End Function

    Public Shared Function GetString8() As String
        Return "Remove selected"
    End Function

    Public Shared Function GetString9() As String
        Return "Remove all"
    End Function

    Public Shared Function GetString10() As String
        Return "Clean list..."
    End Function

    Public Shared Function GetString11() As String
        Return "Settings"
    End Function

    Public Shared Function GetString12() As String
        Return "Help"
    End Function

    Public Shared Function GetString13() As String
        Return "Home page"
    End Function

    Public Shared Function GetString14() As String
        Return "Support"
    End Function

    Public Shared Function GetString15() As String
        Return "B"
    End Function

    Public Shared Function GetString16() As String
        Return "Buy a licence..."
    End Function

    Public Shared Function GetString17() As String
        Return "Enter a licence key..."
    End Function

    Public Shared Function GetString18() As String
        Return "Word Count Mini on the web"
    End Function

    ''' <summary>
    ''' GetString1 and GetString963 return the same text as each other, and GetString21 matches
    ''' GetString964. Each pair can drift apart if only one side is edited.
    ''' </summary>
    Public Shared Function GetString19() As String
        Return "Files"
    End Function

    Public Shared Function GetString20() As String
        Return "File name"
    End Function

    Public Shared Function GetString21() As String
        Return "Path"
    End Function

    ''' <summary>
    ''' Same text as GetString967, and GetString23 matches GetString971; edit both of a pair when
    ''' the wording must stay alike.
    ''' </summary>
    Public Shared Function GetString22() As String
        Return "Status"
    End Function

    Public Shared Function GetString23() As String
        Return "Amount"
    End Function

    Public Shared Function GetString24() As String
        Return "Last results"
    End Function

    Public Shared Function GetString25() As String
        Return "Lines and pages"
    End Function

    Public Shared Function GetString26() As String
        Return "One line is"
    End Function

    ''' <summary>
    ''' The value is text, not a number: anything that computes with it has to parse it first. It
    ''' holds digits only, with no group or decimal separator, so parsing it does not depend on the
    ''' current culture.
    ''' </summary>
    Public Shared Function GetString27() As String
        Return "55"
    End Function

    Public Shared Function GetString28() As String
        Return "One page is"
    End Function

    ''' <summary>
    ''' Like GetString27, this is digits only and must be parsed before use; the parsed value fits
    ''' easily in an Integer.
    ''' </summary>
    Public Shared Function GetString29() As String
        Return "1024"
    End Function

    Public Shared Function GetString30() As String
        Return "Recalculate lines and pages"
    End Function

    Public Shared Function GetString31() As String
        Return "Price"
    End Function

    Public Shared Function GetString32() As String
        Return "Rate"
    End Function

    Public Shared Function GetString33() As String
        Return "per"
    End Function

    Public Shared Function GetString34() As String
        Return "Currency"
    End Function

    ''' <summary>
    ''' This and the next two are three-letter ISO 4217 currency codes. They are codes, not symbols,
    ''' so none of them supplies a currency sign for display.
    ''' </summary>
    Public Shared Function GetString35() As String
        Return "USD"
    End Function

    Public Shared Function GetString36() As String
        Return "EUR"
    End Function

    Public Shared Function GetString37() As String
        Return "GBP"
    End Function

    Public Shared Function GetString38() As String
        Return "Tax (%)"
    End Function

    Public Shared Function GetString39() As String
        Return "Discount (%)"
    End Function

    Public Shared Function GetString40() As String
        Return "Recalculate amounts"
    End Function

    Public Shared Function GetString41() As String
        Return "Lists"
    End Function

    Public Shared Function GetString42() As String
        Return "Count as soon as files are loaded"
    End Function

    Public Shared Function GetString43() As String
        Return "Sort a list when its header is clicked"
    End Function

    Public Shared Function GetString44() As String
        Return "Let me resize the columns"
    End Function

    ''' <summary>
    ''' A font family name. It is matched against the fonts installed where the program runs;
    ''' GetString497 is another family name of the same kind.
    ''' </summary>
    Public Shared Function GetString45() As String
        Return "Segoe UI"
    End Function

    Public Shared Function GetString46() As String
        Return "Show the folder options before a scan"
    End Function

    Public Shared Function GetString47() As String
        Return "Office files"
    End Function

    Public Shared Function GetString48() As String
        Return "Excel: count the text of shapes too"
    End Function

    Public Shared Function GetString49() As String
        Return "PowerPoint: count the master slides too"
    End Function

    Public Shared Function GetString50() As String
        Return "Back to the files"
    End Function

    Public Shared Function GetString51() As String
        Return "Stop"
    End Function

    Public Shared Function GetString52() As String
        Return "Folder options"
    End Function

    Public Shared Function GetString53() As String
        Return "Folder:"
    End Function

    Public Shared Function GetString54() As String
        Return "File types"
    End Function

    ''' <summary>
    ''' Same text as GetString877 and GetString928.
    ''' </summary>
    Public Shared Function GetString55() As String
        Return "Text"
    End Function

    Public Shared Function GetString56() As String
        Return "Only files ending in"
    End Function

    ''' <summary>
    ''' Each of 57 to 59 starts with its dot, as IO.Path.GetExtension does. For "notes.TXT" that
    ''' call gives ".TXT", which equals this value only in a case-insensitive comparison.
    ''' </summary>
    Public Shared Function GetString57() As String
        Return ".txt"
    End Function

    Public Shared Function GetString58() As String
        Return ".rtf"
    End Function

    Public Shared Function GetString59() As String
        Return ".csv"
    End Function

    Public Shared Function GetString60() As String
        Return "This folder only"
    End Function

    Public Shared Function GetString61() As String
        Return "This folder and its sub-folders"
    End Function

    ''' <summary>
    ''' Same text as GetString179 and GetString1052.
    ''' </summary>
    Public Shared Function GetString62() As String
        Return "Close"
    End Function

    Public Shared Function GetString63() As String
        Return "Load files"
    End Function

    Public Shared Function GetString64() As String
        Return "Change folder..."
    End Function

    ''' <summary>
    ''' Same text as GetString1004.
    ''' </summary>
    Public Shared Function GetString65() As String
        Return "Version"
    End Function

    Public Shared Function GetString66() As String
        Return "Cancel"
    End Function

    Public Shared Function GetString67() As String
        Return "Word document"
    End Function

    Public Shared Function GetString68() As String
        Return "Excel sheet"
    End Function

    Public Shared Function GetString69() As String
        Return "The selected list only"
    End Function

    Public Shared Function GetString70() As String
        Return "Export"
    End Function

    Public Shared Function GetString71() As String
        Return "Text file"
    End Function

    Public Shared Function GetString72() As String
        Return "Copyright"
    End Function

    Public Shared Function GetString73() As String
        Return "Rich text"
    End Function

    Public Shared Function GetString74() As String
        Return "Web page"
    End Function

    Public Shared Function GetString75() As String
        Return "Save and open"
    End Function

    Public Shared Function GetString76() As String
        Return "Remove the files that were not counted"
    End Function

    Public Shared Function GetString77() As String
        Return "Remove the files whose amount is 0"
    End Function

    Public Shared Function GetString78() As String
        Return "Clean"
    End Function

    ''' <summary>
    ''' SettingsReader's ReadDescription and ReadDisplayName both start their result from this value
    ''' and hand it to DriveProbe's WMI reads. Whatever the reads leave in it is returned, so this
    ''' is the value that comes back when a read leaves it untouched. GetString970 returns the same
    ''' text.
    ''' </summary>
    Public Shared Function GetString81() As String
        Return ""
    End Function

    Public Shared Function GetString139() As String
        Return "Evaluate"
    End Function

    ''' <summary>
    ''' Same text as GetString1104.
    ''' </summary>
    Public Shared Function GetString170() As String
        Return "Software"
    End Function

    Public Shared Function GetString179() As String
        Return "Close"
    End Function

    Public Shared Function GetString185() As String
        Return "."
    End Function

    Public Shared Function GetString186() As String
        Return "0"
    End Function

    ''' <summary>
    ''' Same text as GetString965. GetString191 matches GetString220 and GetString966, and
    ''' GetString193 matches GetString968.
    ''' </summary>
    Public Shared Function GetString190() As String
        Return "Words"
    End Function

    Public Shared Function GetString191() As String
        Return "Lines"
    End Function

    Public Shared Function GetString193() As String
        Return "Pages"
    End Function

    Public Shared Function GetString196() As String
        Return "Characters incl. spaces"
    End Function

    Public Shared Function GetString216() As String
        Return "Characters"
    End Function

    Public Shared Function GetString217() As String
        Return "Characters with spaces"
    End Function

    Public Shared Function GetString220() As String
        Return "Lines"
    End Function

    Public Shared Function GetString293() As String
        Return "1"
    End Function

    Public Shared Function GetString488() As String
        Return "Ready"
    End Function

    Public Shared Function GetString497() As String
        Return "Tahoma"
    End Function

    Public Shared Function GetString501() As String
        Return "All Files"
    End Function

    ''' <summary>
    ''' This and the tab names from GetString519 on are control names held as text. The compiler
    ''' cannot tie such a string to the control it names, so renaming that control leaves this value
    ''' behind.
    ''' </summary>
    Public Shared Function GetString515() As String
        Return "VersionLabel"
    End Function

    Public Shared Function GetString519() As String
        Return "tabAllFile"
    End Function

    Public Shared Function GetString520() As String
        Return "tabWordFiles"
    End Function

    Public Shared Function GetString521() As String
        Return "Word"
    End Function

    Public Shared Function GetString523() As String
        Return "tabExcelFiles"
    End Function

    Public Shared Function GetString524() As String
        Return "Excel"
    End Function

    Public Shared Function GetString526() As String
        Return "tabPowerPointFiles"
    End Function

    Public Shared Function GetString527() As String
        Return "PowerPoint"
    End Function

    Public Shared Function GetString529() As String
        Return "tabPublisher"
    End Function

    Public Shared Function GetString530() As String
        Return "Publisher"
    End Function

    Public Shared Function GetString532() As String
        Return "tabPDFFiles"
    End Function

    Public Shared Function GetString533() As String
        Return "PDF"
    End Function

    Public Shared Function GetString535() As String
        Return "tabOtherFiles"
    End Function

    Public Shared Function GetString536() As String
        Return "Other Files"
    End Function

    Public Shared Function GetString545() As String
        Return "DetailsPanel"
    End Function

    Public Shared Function GetString623() As String
        Return "Activate"
    End Function

    Public Shared Function GetString772() As String
        Return "The trial version counts at most five files at a time. Buy a licence to count more."
    End Function

    Public Shared Function GetString773() As String
        Return "Loading file "
    End Function

    Public Shared Function GetString774() As String
        Return " ..."
    End Function

    ''' <summary>
    ''' A two-character prefix. A StartsWith test with it succeeds on "~$report.docx" and fails on
    ''' "report.docx".
    ''' </summary>
    Public Shared Function GetString775() As String
        Return "~$"
    End Function

    ''' <summary>
    ''' Only a dot and two letters, so a prefix test on an extension accepts several extensions at
    ''' once: ".doc", ".docx" and ".dot" all start with it. GetString777 to GetString780 work the
    ''' same way with their own letters, for example ".pdf" starts with GetString780.
    ''' </summary>
    Public Shared Function GetString776() As String
        Return ".do"
    End Function

    Public Shared Function GetString777() As String
        Return ".xl"
    End Function

    Public Shared Function GetString778() As String
        Return ".pp"
    End Function

    Public Shared Function GetString779() As String
        Return ".pu"
    End Function

    Public Shared Function GetString780() As String
        Return ".pd"
    End Function

    ''' <summary>
    ''' A member name held as text, as are GetString782 and GetString783. The compiler cannot check
    ''' it against the member it names, so a rename on that member's side goes unnoticed until run
    ''' time.
    ''' </summary>
    Public Shared Function GetString781() As String
        Return "InvokeRequired"
    End Function

    Public Shared Function GetString782() As String
        Return "Items"
    End Function

    Public Shared Function GetString783() As String
        Return "Add"
    End Function

    ''' <summary>
    ''' A file-dialog filter made of description and pattern pairs divided by "|", with the patterns
    ''' of one entry divided by ";". It holds two entries, so FilterIndex 1, which is one-based,
    ''' picks the document types and 2 picks all files.
    ''' </summary>
    Public Shared Function GetString785() As String
        Return "Documents|*.doc;*.docx;*.rtf;*.txt;*.htm;*.html;*.xls;*.xlsx;*.ppt;*.pptx;*.pub;*.pdf|All files|*.*"
    End Function

    Public Shared Function GetString786() As String
        Return "Loading files..."
    End Function

    Public Shared Function GetString787() As String
        Return "Loading files, please wait..."
    End Function

    Public Shared Function GetString788() As String
        Return "Files loaded."
    End Function

    Public Shared Function GetString789() As String
        Return "Choose the folder whose files you want to count."
    End Function

    Public Shared Function GetString790() As String
        Return "No folder was chosen."
    End Function

    ''' <summary>
    ''' Contains no ";", so CustomDirectory.GetFiles keeps it as one single pattern.
    ''' </summary>
    Public Shared Function GetString791() As String
        Return "*.*"
    End Function

    ''' <summary>
    ''' CustomDirectory.GetFiles splits this at each ";" into "*.doc", "*.docx" and "*.rtf". The
    ''' empty piece after the trailing ";" is dropped by RemoveEmptyEntries, so the trailing ";" is
    ''' harmless. On Windows, a three-character extension pattern such as "*.doc" also returns
    ''' "a.docx". The later "*.docx" pass then finds "a.docx" again, and the found.Contains check
    ''' keeps it to one entry.
    ''' </summary>
    Public Shared Function GetString792() As String
        Return "*.doc;*.docx;*.rtf;"
    End Function

    ''' <summary>
    ''' Split the same way into "*.xls" and "*.xlsx". A file "b.xlsx" is found by both patterns on
    ''' Windows and is listed once.
    ''' </summary>
    Public Shared Function GetString793() As String
        Return "*.xls;*.xlsx;"
    End Function

    ''' <summary>
    ''' Split into "*.ppt" and "*.pptx", with the same duplicate handling in
    ''' CustomDirectory.GetFiles.
    ''' </summary>
    Public Shared Function GetString794() As String
        Return "*.ppt;*.pptx;"
    End Function

    ''' <summary>
    ''' A single pattern; the trailing ";" only produces an empty piece, which
    ''' CustomDirectory.GetFiles discards. GetString796 and GetString797 behave the same way.
    ''' </summary>
    Public Shared Function GetString795() As String
        Return "*.pdf;"
    End Function

    Public Shared Function GetString796() As String
        Return "*.pub;"
    End Function

    Public Shared Function GetString797() As String
        Return "*.txt;"
    End Function

    Public Shared Function GetString798() As String
        Return "<any>"
    End Function

    Public Shared Function GetString799() As String
        Return "*"
    End Function

    Public Shared Function GetString800() As String
        Return "The folder does not exist."
    End Function

    Public Shared Function GetString801() As String
        Return "No matching files were found in this folder."
    End Function

    Public Shared Function GetString802() As String
        Return "The list is empty."
    End Function

    Public Shared Function GetString803() As String
        Return "Remove files"
    End Function

    Public Shared Function GetString804() As String
        Return "Select the files to remove first."
    End Function

    Public Shared Function GetString805() As String
        Return "Remove the selected files from the list?"
    End Function

    Public Shared Function GetString806() As String
        Return "Remove files"
    End Function

    Public Shared Function GetString807() As String
        Return "Removing files..."
    End Function

    Public Shared Function GetString808() As String
        Return "Remove all files from the list?"
    End Function

    Public Shared Function GetString809() As String
        Return "Clear list"
    End Function

    Public Shared Function GetString810() As String
        Return "The list is already empty."
    End Function

    ''' <summary>
    ''' The trailing space belongs to the value. Both this and GetString812 are exactly two
    ''' characters long, so removing the first two characters of a text that starts with either one
    ''' gives back the text that followed.
    ''' </summary>
    Public Shared Function GetString811() As String
        Return "▲ "
    End Function

    Public Shared Function GetString812() As String
        Return "▼ "
    End Function

    Public Shared Function GetString813() As String
        Return "Counting..."
    End Function

    Public Shared Function GetString814() As String
        Return "Add the files to count first."
    End Function

    ''' <summary>
    ''' A COM ProgID. It resolves only on a machine where that class is registered; GetString817
    ''' names the method to call on the object.
    ''' </summary>
    Public Shared Function GetString815() As String
        Return "WScript.Shell"
    End Function

    ''' <summary>
    ''' Joined with GetString818 this gives "HKEY_CLASSES_ROOT\.docx\". For the RegRead method of
    ''' the object from GetString815, a trailing backslash means the key's default value is read
    ''' instead of a named value.
    ''' </summary>
    Public Shared Function GetString816() As String
        Return "HKEY_CLASSES_ROOT\.docx"
    End Function

    Public Shared Function GetString817() As String
        Return "RegRead"
    End Function

    Public Shared Function GetString818() As String
        Return "\"
    End Function

    Public Shared Function GetString819() As String
        Return "Word.Document.12"
    End Function

    ''' <summary>
    ''' A COM ProgID, like GetString887, GetString911 and GetString924. Each resolves only where
    ''' that application's automation class is registered.
    ''' </summary>
    Public Shared Function GetString820() As String
        Return "Word.Application"
    End Function

    Public Shared Function GetString821() As String
        Return "Quit"
    End Function

    Public Shared Function GetString822() As String
        Return "Counting..."
    End Function

    ''' <summary>
    ''' Same text as GetString826. Joined as GetString825, a number, GetString826 and another
    ''' number, they give "Counting file 3 of 10". The spaces at the ends of the two pieces supply
    ''' the gaps.
    ''' </summary>
    Public Shared Function GetString823() As String
        Return " of "
    End Function

    Public Shared Function GetString824() As String
        Return ": "
    End Function

    Public Shared Function GetString825() As String
        Return "Counting file "
    End Function

    Public Shared Function GetString826() As String
        Return " of "
    End Function

    Public Shared Function GetString827() As String
        Return ".html"
    End Function

    Public Shared Function GetString828() As String
        Return "Skipped: this file needs Office 2007 or later."
    End Function

    Public Shared Function GetString829() As String
        Return "Counted"
    End Function

    Public Shared Function GetString830() As String
        Return "Counting finished."
    End Function

    ''' <summary>
    ''' Wraps a value with GetString832. For example, "Amount (" &amp; "EUR" &amp; ")" gives "Amount
    ''' (EUR)".
    ''' </summary>
    Public Shared Function GetString831() As String
        Return "Amount ("
    End Function

    Public Shared Function GetString832() As String
        Return ")"
    End Function

    ''' <summary>
    ''' This label and the others up to GetString841 end in ": ", so a count appended directly reads
    ''' "Files counted: 12".
    ''' </summary>
    Public Shared Function GetString833() As String
        Return "Files in the list: "
    End Function

    Public Shared Function GetString834() As String
        Return "Files counted: "
    End Function

    Public Shared Function GetString835() As String
        Return "Files failed: "
    End Function

    Public Shared Function GetString836() As String
        Return "Word files: "
    End Function

    Public Shared Function GetString837() As String
        Return "Excel files: "
    End Function

    Public Shared Function GetString838() As String
        Return "PowerPoint files: "
    End Function

    Public Shared Function GetString839() As String
        Return "PDF files: "
    End Function

    Public Shared Function GetString840() As String
        Return "Publisher files: "
    End Function

    Public Shared Function GetString841() As String
        Return "Other files: "
    End Function

    ''' <summary>
    ''' Same text as GetString845, and GetString844 matches GetString858.
    ''' </summary>
    Public Shared Function GetString842() As String
        Return "Documents"
    End Function

    Public Shared Function GetString843() As String
        Return "Count"
    End Function

    Public Shared Function GetString844() As String
        Return "Visible"
    End Function

    Public Shared Function GetString845() As String
        Return "Documents"
    End Function

    Public Shared Function GetString846() As String
        Return "Open"
    End Function

    ''' <summary>
    ''' From here to GetString863, the values are member and named-argument names spelled as the
    ''' automation object exposes them. They are looked up by name at run time, so a misspelling
    ''' surfaces only then.
    ''' </summary>
    Public Shared Function GetString847() As String
        Return "FileName"
    End Function

    Public Shared Function GetString848() As String
        Return "ConfirmConversions"
    End Function

    Public Shared Function GetString849() As String
        Return "ReadOnly"
    End Function

    Public Shared Function GetString850() As String
        Return "AddToRecentFiles"
    End Function

    Public Shared Function GetString851() As String
        Return "PasswordDocument"
    End Function

    Public Shared Function GetString852() As String
        Return "PasswordTemplate"
    End Function

    Public Shared Function GetString853() As String
        Return "Revert"
    End Function

    Public Shared Function GetString854() As String
        Return "WritePasswordDocument"
    End Function

    Public Shared Function GetString855() As String
        Return "WritePasswordTemplate"
    End Function

    Public Shared Function GetString856() As String
        Return "Format"
    End Function

    Public Shared Function GetString857() As String
        Return "Encoding"
    End Function

    Public Shared Function GetString858() As String
        Return "Visible"
    End Function

    Public Shared Function GetString859() As String
        Return "OpenNoRepairDialog"
    End Function

    Public Shared Function GetString860() As String
        Return "ShowSpellingErrors"
    End Function

    Public Shared Function GetString861() As String
        Return "ShowGrammaticalErrors"
    End Function

    Public Shared Function GetString862() As String
        Return "Shape"
    End Function

    Public Shared Function GetString863() As String
        Return "ComputeStatistics"
    End Function

    Public Shared Function GetString869() As String
        Return "ActiveDocument"
    End Function

    Public Shared Function GetString870() As String
        Return "Shapes"
    End Function

    Public Shared Function GetString871() As String
        Return "TextFrame"
    End Function

    Public Shared Function GetString872() As String
        Return "HasText"
    End Function

    Public Shared Function GetString873() As String
        Return "TextRange"
    End Function

    Public Shared Function GetString875() As String
        Return "Type"
    End Function

    Public Shared Function GetString876() As String
        Return "TextEffect"
    End Function

    Public Shared Function GetString877() As String
        Return "Text"
    End Function

    Public Shared Function GetString878() As String
        Return " "
    End Function

    ''' <summary>
    ''' A culture name accepted by CultureInfo. Under it, the value 1234.5 formatted with "N1" reads
    ''' "1,234.5".
    ''' </summary>
    Public Shared Function GetString886() As String
        Return "en-US"
    End Function

    ''' <summary>
    ''' Same text as GetString887 and GetString911. GetString888 and GetString889 are property names
    ''' of the application object that this ProgID creates.
    ''' </summary>
    Public Shared Function GetString887() As String
        Return "Excel.Application"
    End Function

    Public Shared Function GetString888() As String
        Return "IgnoreRemoteRequests"
    End Function

    Public Shared Function GetString889() As String
        Return "DisplayAlerts"
    End Function

    Public Shared Function GetString890() As String
        Return "Workbooks"
    End Function

    Public Shared Function GetString891() As String
        Return "Filename"
    End Function

    Public Shared Function GetString892() As String
        Return "Password"
    End Function

    Public Shared Function GetString893() As String
        Return "ActiveWindow"
    End Function

    Public Shared Function GetString894() As String
        Return "ActiveWorkbook"
    End Function

    Public Shared Function GetString895() As String
        Return "Worksheets"
    End Function

    Public Shared Function GetString896() As String
        Return "ActiveSheet"
    End Function

    Public Shared Function GetString897() As String
        Return "UsedRange"
    End Function

    Public Shared Function GetString898() As String
        Return "Cells"
    End Function

    Public Shared Function GetString899() As String
        Return "Address"
    End Function

    ''' <summary>
    ''' The first of four formula pieces, GetString900 to GetString903, whose parentheses balance
    ''' only when they are joined in order with one range reference between each pair. With A1:A3,
    ''' the result is SUMPRODUCT(LEN(TRIM(A1:A3))-LEN(SUBSTITUTE(TRIM(A1:A3),"
    ''' ",""))+(LEN(TRIM(A1:A3))&gt;0)). For a cell holding "one two three", the trimmed length is
    ''' 13 and the length without spaces is 11. That gives 2, plus 1 because the cell is not empty,
    ''' so the cell counts 3 words.
    ''' </summary>
    Public Shared Function GetString900() As String
        Return "SUMPRODUCT(LEN(TRIM("
    End Function

    Public Shared Function GetString901() As String
        Return "))-LEN(SUBSTITUTE(TRIM("
    End Function

    ''' <summary>
    ''' Inside a Visual Basic literal, a doubled quote stands for one quote character, so at run
    ''' time this returns ),” ”,””))+(LEN(TRIM( with plain quotes, which is the text the worksheet
    ''' formula needs. The worksheet TRIM also reduces runs of spaces inside the text to single
    ''' spaces, so "one  two" still counts as 2 words.
    ''' </summary>
    Public Shared Function GetString902() As String
        Return "),"" "",""""))+(LEN(TRIM("
    End Function

    Public Shared Function GetString903() As String
        Return "))>0))"
    End Function

    Public Shared Function GetString904() As String
        Return "-"
    End Function

    ''' <summary>
    ''' GetString905, a range and GetString906 give SUMPRODUCT(LEN(SUBSTITUTE(A1:A3," ",""))), the
    ''' character count without spaces: 11 for "one two three". GetString907, a range and
    ''' GetString908 give SUMPRODUCT(LEN(A1:A3)), which counts the spaces too: 13 for the same cell.
    ''' </summary>
    Public Shared Function GetString905() As String
        Return "SUMPRODUCT(LEN(SUBSTITUTE("
    End Function

    Public Shared Function GetString906() As String
        Return ","" "","""")))"
    End Function

    Public Shared Function GetString907() As String
        Return "SUMPRODUCT(LEN("
    End Function

    Public Shared Function GetString908() As String
        Return "))"
    End Function

    Public Shared Function GetString909() As String
        Return "GroupItems"
    End Function

    Public Shared Function GetString910() As String
        Return "Item"
    End Function

    Public Shared Function GetString911() As String
        Return "PowerPoint.Application"
    End Function

    Public Shared Function GetString912() As String
        Return "Presentations"
    End Function

    Public Shared Function GetString913() As String
        Return "Slides"
    End Function

    Public Shared Function GetString914() As String
        Return "SlideMaster"
    End Function

    Public Shared Function GetString915() As String
        Return "NotesMaster"
    End Function

    Public Shared Function GetString916() As String
        Return "HandoutMaster"
    End Function

    Public Shared Function GetString917() As String
        Return "HasTitleMaster"
    End Function

    Public Shared Function GetString918() As String
        Return "TitleMaster"
    End Function

    Public Shared Function GetString919() As String
        Return "Table"
    End Function

    Public Shared Function GetString920() As String
        Return "Rows"
    End Function

    Public Shared Function GetString921() As String
        Return "Columns"
    End Function

    Public Shared Function GetString922() As String
        Return "Cell"
    End Function

    Public Shared Function GetString923() As String
        Return "HasTextFrame"
    End Function

    Public Shared Function GetString924() As String
        Return "Publisher.Application"
    End Function

    ''' <summary>
    ''' This name and the next two use a lower-case first letter, unlike the other member names
    ''' here. They must be kept exactly as written wherever they are looked up by name.
    ''' </summary>
    Public Shared Function GetString925() As String
        Return "setStartPage"
    End Function

    Public Shared Function GetString926() As String
        Return "setEndPage"
    End Function

    Public Shared Function GetString927() As String
        Return "getText"
    End Function

    Public Shared Function GetString928() As String
        Return "Text"
    End Function

    Public Shared Function GetString929() As String
        Return "Counted"
    End Function

    Public Shared Function GetString930() As String
        Return "There is nothing to export yet: add and count files first."
    End Function

    Public Shared Function GetString931() As String
        Return "Export report"
    End Function

    ''' <summary>
    ''' The only label in this run without a leading line feed. GetString933 to GetString943 each
    ''' start with vbLf, so appending them one after another puts each figure on its own line.
    ''' </summary>
    Public Shared Function GetString932() As String
        Return "Files: "
    End Function

    Public Shared Function GetString933() As String
        Return vbLf & "Words: "
    End Function

    Public Shared Function GetString934() As String
        Return vbLf & "Characters without spaces: "
    End Function

    Public Shared Function GetString935() As String
        Return vbLf & "Characters with spaces: "
    End Function

    Public Shared Function GetString936() As String
        Return vbLf & "Lines: "
    End Function

    Public Shared Function GetString937() As String
        Return vbLf & "Pages: "
    End Function

    ''' <summary>
    ''' Starts with two line feeds, so the amount lines stand apart from the counts above them with
    ''' one empty line between.
    ''' </summary>
    Public Shared Function GetString938() As String
        Return vbLf & vbLf & "Amount: "
    End Function

    ''' <summary>
    ''' Paired with GetString940 around a rate: "Tax (" &amp; "20" &amp; " %): " gives "Tax (20 %):
    ''' " after the line feed. GetString942 opens the discount line in the same way.
    ''' </summary>
    Public Shared Function GetString939() As String
        Return vbLf & "Tax ("
    End Function

    Public Shared Function GetString940() As String
        Return " %): "
    End Function

    Public Shared Function GetString941() As String
        Return vbLf & "Amount with tax: "
    End Function

    Public Shared Function GetString942() As String
        Return vbLf & "Discount ("
    End Function

    Public Shared Function GetString943() As String
        Return vbLf & "Total: "
    End Function

    Public Shared Function GetString944() As String
        Return "The statistics could not be computed: check the tax and discount fields."
    End Function

    ''' <summary>
    ''' The leading "/" lets this be appended directly to a folder path. "C:\Temp" &amp; this gives
    ''' "C:\Temp/WordCountStatistics.txt", which Windows file functions accept. Passed to
    ''' IO.Path.Combine instead, the leading "/" makes this part rooted, and the folder is dropped
    ''' from the result.
    ''' </summary>
    Public Shared Function GetString945() As String
        Return "/WordCountStatistics.txt"
    End Function

    Public Shared Function GetString946() As String
        Return "/WordCountStatistics.rtf"
    End Function

    ''' <summary>
    ''' Same value as GetString946 and GetString949; the same rules about the leading "/" apply to
    ''' it and to GetString952, GetString960 and GetString961.
    ''' </summary>
    Public Shared Function GetString947() As String
        Return "/WordCountStatistics.rtf"
    End Function

    Public Shared Function GetString948() As String
        Return "The old statistics file could not be deleted; trying again."
    End Function

    Public Shared Function GetString949() As String
        Return "/WordCountStatistics.rtf"
    End Function

    Public Shared Function GetString950() As String
        Return "The old statistics file could not be deleted."
    End Function

    Public Shared Function GetString951() As String
        Return "The statistics file could not be saved."
    End Function

    Public Shared Function GetString952() As String
        Return "/WordCountStatistics.html"
    End Function

    ''' <summary>
    ''' Declares UTF-8 to the browser, so the file has to be written in UTF-8 for non-ASCII text to
    ''' show correctly. GetString954 closes the body and html elements that this opens.
    ''' </summary>
    Public Shared Function GetString953() As String
        Return "<html><head><meta charset=""utf-8""><title>Word count statistics</title></head><body>"
    End Function

    Public Shared Function GetString954() As String
        Return "</body></html>"
    End Function

    Public Shared Function GetString955() As String
        Return vbLf
    End Function

    ''' <summary>
    ''' HTML treats a plain line feed as a space, so the "&lt;br&gt;" makes the break visible in the
    ''' page. The vbLf after it only keeps the source readable, whereas GetString955 alone breaks
    ''' lines only in plain text.
    ''' </summary>
    Public Shared Function GetString956() As String
        Return "<br>" & vbLf
    End Function

    Public Shared Function GetString957() As String
        Return "Export statistics"
    End Function

    Public Shared Function GetString958() As String
        Return "Exporting the report..."
    End Function

    ''' <summary>
    ''' CustomDirectory.GetFiles turns this into a character array, so every character in it is a
    ''' separator of its own. A value of ";," would split at either character, not at the
    ''' two-character pair.
    ''' </summary>
    Public Shared Function GetString959() As String
        Return ";"
    End Function

    Public Shared Function GetString960() As String
        Return "/WordCountReport.rtf"
    End Function

    Public Shared Function GetString961() As String
        Return "/WordCountReport.csv"
    End Function

    Public Shared Function GetString962() As String
        Return "Word count report"
    End Function

    Public Shared Function GetString963() As String
        Return "File"
    End Function

    Public Shared Function GetString964() As String
        Return "Path"
    End Function

    Public Shared Function GetString965() As String
        Return "Words"
    End Function

    Public Shared Function GetString966() As String
        Return "Lines"
    End Function

    Public Shared Function GetString967() As String
        Return "Status"
    End Function

    Public Shared Function GetString968() As String
        Return "Pages"
    End Function

    Public Shared Function GetString969() As String
        Return "Characters without spaces"
    End Function

    Public Shared Function GetString970() As String
        Return ""
    End Function

    Public Shared Function GetString971() As String
        Return "Amount"
    End Function

    Public Shared Function GetString972() As String
        Return ":"
    End Function

    Public Shared Function GetString973() As String
        Return "Characters with spaces"
    End Function

    Public Shared Function GetString974() As String
        Return "Totals"
    End Function

    ''' <summary>
    ''' Carriage return plus line feed, two characters, whereas GetString955 and the report labels
    ''' use a line feed alone.
    ''' </summary>
    Public Shared Function GetString975() As String
        Return vbCrLf
    End Function

    ''' <summary>
    ''' A single quote character, because the doubled quote inside the literal stands for one.
    ''' GetString977 is quote, comma, quote, so "“" &amp; "a" &amp; GetString977 &amp; "b" &amp; "“"
    ''' gives "a","b" as two quoted fields. A value that itself holds a quote would break the field
    ''' unless its quotes were doubled.
    ''' </summary>
    Public Shared Function GetString976() As String
        Return """"
    End Function

    Public Shared Function GetString977() As String
        Return ""","""
    End Function

    Public Shared Function GetString978() As String
        Return "The report could not be saved."
    End Function

    ''' <summary>
    ''' A bare command name with no path. When it is started as a process, the system has to find it
    ''' on the search path, and it exists only on desktops that provide that command.
    ''' </summary>
    Public Shared Function GetString979() As String
        Return "xdg-open"
    End Function

    Public Shared Function GetString990() As String
        Return " only"
    End Function

    Public Shared Function GetString991() As String
        Return "Do you really want to quit?"
    End Function

    Public Shared Function GetString992() As String
        Return "Exit"
    End Function

    Public Shared Function GetString993() As String
        Return "Stopping..."
    End Function

    Public Shared Function GetString994() As String
        Return "Stop counting after the current file?"
    End Function

    Public Shared Function GetString995() As String
        Return "Stop counting"
    End Function

    Public Shared Function GetString996() As String
        Return "Cleaning the list..."
    End Function

    Public Shared Function GetString997() As String
        Return "The list is empty: there is nothing to clean."
    End Function

    Public Shared Function GetString998() As String
        Return "Reset the licence on this computer? The program becomes a trial version again."
    End Function

    Public Shared Function GetString999() As String
        Return "Reset licence"
    End Function

    Public Shared Function GetString1000() As String
        Return "Delete"
    End Function

    Public Shared Function GetString1001() As String
        Return "MainLayoutPanel"
    End Function

    Public Shared Function GetString1002() As String
        Return "ProductImage.BackgroundImage"
    End Function

    Public Shared Function GetString1003() As String
        Return "ProductImage"
    End Function

    Public Shared Function GetString1004() As String
        Return "Version"
    End Function

    Public Shared Function GetString1005() As String
        Return "TitleLabel"
    End Function

    Public Shared Function GetString1006() As String
        Return "Word Count Mini"
    End Function

    Public Shared Function GetString1007() As String
        Return "pictureBox1"
    End Function

    Public Shared Function GetString1008() As String
        Return "SplashScreen1"
    End Function

    ''' <summary>
    ''' A composite format string. String.Format puts its first argument where {0} stands, and a
    ''' literal brace in this text would have to be doubled.
    ''' </summary>
    Public Shared Function GetString1009() As String
        Return "Version {0}"
    End Function

    Public Shared Function GetString1010() As String
        Return "WCMINI"
    End Function

    Public Shared Function GetString1011() As String
        Return "User"
    End Function

    Public Shared Function GetString1012() As String
        Return "WordCountMini"
    End Function

    Public Shared Function GetString1013() As String
        Return "WordCount Software"
    End Function

    Public Shared Function GetString1014() As String
        Return "https://example.com/wordcount-mini/"
    End Function

    ''' <summary>
    ''' Same value as GetString1017.
    ''' </summary>
    Public Shared Function GetString1015() As String
        Return "https://example.com/wordcount-mini/support/"
    End Function

    Public Shared Function GetString1016() As String
        Return "https://example.com/wordcount-mini/help/"
    End Function

    Public Shared Function GetString1017() As String
        Return "https://example.com/wordcount-mini/support/"
    End Function

    Public Shared Function GetString1018() As String
        Return "https://example.com/wordcount-mini/update/"
    End Function

    ''' <summary>
    ''' Starts with "&amp;", so it can only follow a query that already has "?" and at least one
    ''' parameter. A value appended after it needs escaping: Uri.EscapeDataString turns "A&amp;B"
    ''' into "A%26B", which keeps the value from being split into a new parameter.
    ''' </summary>
    Public Shared Function GetString1019() As String
        Return "&user="
    End Function

    ''' <summary>
    ''' Like GetString1019 it begins with "&amp;"; GetString1070 has the same parameter name without
    ''' the "&amp;".
    ''' </summary>
    Public Shared Function GetString1020() As String
        Return "&date="
    End Function

    Public Shared Function GetString1021() As String
        Return "A"
    End Function

    Public Shared Function GetString1022() As String
        Return "C"
    End Function

    Public Shared Function GetString1023() As String
        Return "D"
    End Function

    Public Shared Function GetString1024() As String
        Return "E"
    End Function

    Public Shared Function GetString1025() As String
        Return "F"
    End Function

    Public Shared Function GetString1026() As String
        Return "G"
    End Function

    Public Shared Function GetString1027() As String
        Return "H"
    End Function

    Public Shared Function GetString1028() As String
        Return "I"
    End Function

    Public Shared Function GetString1029() As String
        Return "J"
    End Function

    Public Shared Function GetString1030() As String
        Return "K"
    End Function

    Public Shared Function GetString1031() As String
        Return "L"
    End Function

    Public Shared Function GetString1032() As String
        Return "OK"
    End Function

    Public Shared Function GetString1033() As String
        Return "M"
    End Function

    Public Shared Function GetString1034() As String
        Return "N"
    End Function

    ''' <summary>
    ''' A standard numeric format: a byte formatted with it gives two upper-case hexadecimal digits,
    ''' so 10 becomes "0A" and 255 becomes "FF". The fixed width keeps joined bytes aligned, and 10
    ''' then 255 give "0AFF".
    ''' </summary>
    Public Shared Function GetString1035() As String
        Return "X2"
    End Function

    ''' <summary>
    ''' A Win32 device path prefix with no drive number. A number appended after it selects the
    ''' physical drive, so appending 0 gives "\\.\PhysicalDrive0".
    ''' </summary>
    Public Shared Function GetString1036() As String
        Return "\\.\PhysicalDrive"
    End Function

    ''' <summary>
    ''' A WQL query that selects a single property; GetString1038 is that property's name as it
    ''' appears in each returned object.
    ''' </summary>
    Public Shared Function GetString1037() As String
        Return "SELECT ProcessorId FROM Win32_Processor"
    End Function

    Public Shared Function GetString1038() As String
        Return "ProcessorId"
    End Function

    ''' <summary>
    ''' A WMI class name. GetString1040 is a Boolean property of that class and GetString1041 a
    ''' string property of it.
    ''' </summary>
    Public Shared Function GetString1039() As String
        Return "Win32_NetworkAdapterConfiguration"
    End Function

    Public Shared Function GetString1040() As String
        Return "IPEnabled"
    End Function

    Public Shared Function GetString1041() As String
        Return "MACAddress"
    End Function

    Public Shared Function GetString1042() As String
        Return "BuyForm"
    End Function

    Public Shared Function GetString1043() As String
        Return "Register Word Count Mini"
    End Function

    Public Shared Function GetString1044() As String
        Return "Enter the licence key that you received when you bought the program:"
    End Function

    Public Shared Function GetString1045() As String
        Return "lblKey"
    End Function

    Public Shared Function GetString1046() As String
        Return "txtKey"
    End Function

    Public Shared Function GetString1047() As String
        Return "btnRegister"
    End Function

    Public Shared Function GetString1048() As String
        Return "Register"
    End Function

    Public Shared Function GetString1049() As String
        Return "btnBuy"
    End Function

    Public Shared Function GetString1050() As String
        Return "Buy a licence"
    End Function

    Public Shared Function GetString1051() As String
        Return "btnClose"
    End Function

    Public Shared Function GetString1052() As String
        Return "Close"
    End Function

    Public Shared Function GetString1053() As String
        Return "HelpForm"
    End Function

    Public Shared Function GetString1054() As String
        Return "Word Count Mini Help"
    End Function

    Public Shared Function GetString1055() As String
        Return "txtHelp"
    End Function

    Public Shared Function GetString1064() As String
        Return "The trial information could not be read from the registry."
    End Function

    Public Shared Function GetString1065() As String
        Return "Trial"
    End Function

    ''' <summary>
    ''' This and the names up to GetString1068 are registry value names. Windows compares registry
    ''' names without regard to case, so "trialstate" and "TrialState" refer to the same value.
    ''' </summary>
    Public Shared Function GetString1066() As String
        Return "TrialState"
    End Function

    Public Shared Function GetString1067() As String
        Return "TrialStart"
    End Function

    Public Shared Function GetString1068() As String
        Return "TrialDays"
    End Function

    ''' <summary>
    ''' A custom date format. "MM" is the month, while "mm" would be minutes, and the hyphens are
    ''' literal characters, not culture separators. Dates written this way sort correctly as plain
    ''' text.
    ''' </summary>
    Public Shared Function GetString1069() As String
        Return "yyyy-MM-dd"
    End Function

    ''' <summary>
    ''' The same parameter name as GetString1020 but with no leading "&amp;". It can therefore open
    ''' a query or follow a separator that the caller adds.
    ''' </summary>
    Public Shared Function GetString1070() As String
        Return "date="
    End Function

    Public Shared Function GetString1071() As String
        Return "The trial period is over. Buy a licence to go on using the program."
    End Function

    Public Shared Function GetString1072() As String
        Return "Trial expired"
    End Function

    Public Shared Function GetString1073() As String
        Return "The licence could not be reset."
    End Function

    ''' <summary>
    ''' Same text as GetString1075, GetString1086, GetString1091, GetString1093 and GetString1102;
    ''' each is separate, so the uses can differ after an edit.
    ''' </summary>
    Public Shared Function GetString1074() As String
        Return "Licence"
    End Function

    Public Shared Function GetString1075() As String
        Return "Licence"
    End Function

    Public Shared Function GetString1076() As String
        Return "Balance"
    End Function

    Public Shared Function GetString1077() As String
        Return "The licence was reset. The program is a trial version again."
    End Function

    Public Shared Function GetString1078() As String
        Return "Licence reset"
    End Function

    Public Shared Function GetString1079() As String
        Return "The licence key was not accepted."
    End Function

    Public Shared Function GetString1080() As String
        Return "Activation"
    End Function

    ''' <summary>
    ''' Registry value names like those of GetString1066 on. They differ only in their final digit,
    ''' so a slip from one to the next is easy to make.
    ''' </summary>
    Public Shared Function GetString1081() As String
        Return "Machine1"
    End Function

    Public Shared Function GetString1082() As String
        Return "Machine2"
    End Function

    Public Shared Function GetString1083() As String
        Return "Machine3"
    End Function

    Public Shared Function GetString1084() As String
        Return "Registered"
    End Function

    Public Shared Function GetString1085() As String
        Return "The licence information could not be opened."
    End Function

    Public Shared Function GetString1086() As String
        Return "Licence"
    End Function

    ''' <summary>
    ''' A tag that also appears, after a delimiter, in GetString1096. GetString1088 appears the same
    ''' way in GetString1097 and GetString1089 in GetString1095. Joining GetString1095, x,
    ''' GetString1096, y, GetString1097, z and GetString1098 gives "|#ERRM=x:#DESC=y:#NAME=z:|". A
    ''' search for any of these three tags therefore finds it inside that joined text.
    ''' </summary>
    Public Shared Function GetString1087() As String
        Return "#DESC="
    End Function

    Public Shared Function GetString1088() As String
        Return "#NAME="
    End Function

    Public Shared Function GetString1089() As String
        Return "#ERRM="
    End Function

    Public Shared Function GetString1090() As String
        Return "The licence information could not be read."
    End Function

    Public Shared Function GetString1091() As String
        Return "Licence"
    End Function

    Public Shared Function GetString1092() As String
        Return "blocked"
    End Function

    Public Shared Function GetString1093() As String
        Return "Licence"
    End Function

    Public Shared Function GetString1094() As String
        Return "NG"
    End Function

    Public Shared Function GetString1095() As String
        Return "|#ERRM="
    End Function

    Public Shared Function GetString1096() As String
        Return ":#DESC="
    End Function

    Public Shared Function GetString1097() As String
        Return ":#NAME="
    End Function

    Public Shared Function GetString1098() As String
        Return ":|"
    End Function

    Public Shared Function GetString1099() As String
        Return "Product"
    End Function

    ''' <summary>
    ''' Same text as GetString1011.
    ''' </summary>
    Public Shared Function GetString1100() As String
        Return "User"
    End Function

    Public Shared Function GetString1101() As String
        Return "Company"
    End Function

    Public Shared Function GetString1102() As String
        Return "Licence"
    End Function

    Public Shared Function GetString1103() As String
        Return "The licence information could not be written to the registry."
    End Function

    Public Shared Function GetString1104() As String
        Return "Software"
    End Function

    ''' <summary>
    ''' This help text and the lines up to GetString1121 hold no line breaks of their own. Whatever
    ''' shows them has to separate them.
    ''' </summary>
    Public Shared Function GetString1105() As String
        Return "Word Count Mini counts the words, characters, lines and pages of Word, Excel, PowerPoint, Publisher, PDF and text files, and prices them."
    End Function

    Public Shared Function GetString1106() As String
        Return "Add files: choose files and add them to the list."
    End Function

    Public Shared Function GetString1107() As String
        Return "Add folder: add the files of a folder (and of its sub-folders, if you wish) of the types you tick."
    End Function

    Public Shared Function GetString1108() As String
        Return "Remove selected: take the selected files off the list (also the Delete key)."
    End Function

    Public Shared Function GetString1109() As String
        Return "Remove all: empty the list."
    End Function

    Public Shared Function GetString1110() As String
        Return "Start counting: count the files in the list. The totals of the selected tab are shown beside it."
    End Function

    Public Shared Function GetString1111() As String
        Return "Settings: the units of a line and of a page, what is priced at which rate, tax, discount and the list options."
    End Function

    Public Shared Function GetString1112() As String
        Return "Export report: save the list as a Word document or an Excel sheet."
    End Function

    Public Shared Function GetString1113() As String
        Return "Export statistics: save the totals as text, rich text or a web page."
    End Function

    Public Shared Function GetString1114() As String
        Return "Clean list: remove the files that were not counted, or those whose amount is 0."
    End Function

    Public Shared Function GetString1115() As String
        Return "Buy: open the register dialog, where you can buy a licence on the home page."
    End Function

    Public Shared Function GetString1116() As String
        Return "Enter key: register the program with the licence key that you bought."
    End Function

    Public Shared Function GetString1117() As String
        Return "Reset licence (licensed copy): make this copy a trial version again."
    End Function

    Public Shared Function GetString1118() As String
        Return "Home page, Support: open the program's web pages."
    End Function

    Public Shared Function GetString1119() As String
        Return "Help: this window."
    End Function

    Public Shared Function GetString1120() As String
        Return "Exit: close the program."
    End Function

    Public Shared Function GetString1121() As String
        Return "The trial version takes at most five files into the list."
    End Function

End Class
End Namespace
