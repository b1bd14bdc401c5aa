''' <summary>
''' Loads the user interface text at startup and then opens the first dialog. ImportLanguage reads
''' the saved language name from the registry and splits the matching built-in table into the shared
''' Lang array, falling back to English. Main calls it before creating any form, so code that runs
''' later can read messages from Lang by position. Language keeps the name that was read, and Lang
''' holds that language's messages in table order.
''' </summary>
Module Languages
    ''' <summary>
    ''' Filled only by ImportLanguage and holds the split messages of the active table. It stays
    ''' Nothing until ImportLanguage runs, so reading it earlier fails.
    ''' </summary>
    Public Lang As String()
    ''' <summary>
    ''' Holds the raw registry value as read, even an unknown name that made the English table load.
    ''' </summary>
    Public Language As String
    ''' <summary>
    ''' Entries are joined by the "&lt;•&gt;" marker. Splitting on it gives Lang(0) = "Login" and
    ''' Lang(1) = "Please enter your password", and so on by position. The vbCrLf joins sit inside
    ''' single entries, so those multi-line messages each stay one array element. Some entries are a
    ''' sentence cut in two, such as the trial-count text, so the shown string can be placed between
    ''' them.
    ''' </summary>
    Public Const LangEnglish = "Login<•>Please enter your password<•>Exit<•>Registration<•>About<•>Help<•>Menu<•>Tools<•>Add file or document<•>Add all directory files<•>Add membership<•>Encryption tools<•>UnHide all files<•>Delete all files<•>Security settings<•>Encrypt all files<•>Decrypt all encrypted files<•>Tap and Hold an item for more tools .<•>Close<•>Add all folder files<•>Press start to begin .<•>Start<•>Browse<•>Search in this folder<•>Cancel<•>Select<•>Encrypt Files<•>File name :<•>Progress :<•>Browse for folder<•>Select a folder.<•>File size :<•>File type :<•>File Properties<•>Owner name :<•>Registration key :<•>Register<•>Purchase<•>• Personal password<•>Please enter your old password :<•>Change password<•>• Owner name check<•>If the program installed in the storage card" & vbCrLf & "you  can  avoid  starting  the program from" & vbCrLf & "another  device  by  let the  program check" & vbCrLf & "for your owner name before starting .<•>Activate<•>Membership's Type and name :<•>e.g. Business e-mail , Microsoft forum<•>User name :<•>Password :<•>Notes :<•>Save<•>Membership information<•>Continue<•>Completed<•>Overwrite old file<•>Unable to hide file<•>See help contents for more information<•>Loading items ..<•>Select a file first.<•>Write the first letters of the file to find it.<•>File Found :<•>File not found in this path.<•>Unable to start encrypting file.<•>Make sure the file is not open in the background.<•>File not found.<•>Encryption of <•>Decrypt files<•>Decryption of <•>Select a folder first.<•>File not found.<•>File properties<•>Encrypted<•>File<•>Program will exit for security reasons.<•>Please enter your new password :<•>Registered<•>You are running in trial mode. you can run the program for <•> more times only. Register to have a full version.<•>Your Trial Expired . Register to use the program.<•>Trial Expired ..<•>Password Saved<•>Unable to save password !<•>The password is wrong.<•>File is hidden now.<•>Unable to hide file<•>UnHide all documents<•>Delete all documents<•>Encrypt all documents<•>Decrypt all encrypted documents<•>File name<•>Membership<•>View<•>Document name<•>Open<•>Exit anyway?<•>There is an old membership with the same new name.<•>Unable to edit membership's information<•>The file <•> is still open by another porgram in the background. Colse it to let the program handle the file , hide it and clean your cashe safely.<•>Delete <•>File deleted.<•>Cannot delete <•>It may be open by another program in the background.<•>File is unHidden now<•>Unable to unHide <•>There is nothing to delete.<•>Enter the new file name:<•>Unable to rename file<•>There is nothing to UnHide.<•>Decrypt<•>Encrypt<•>Decrypt file?<•>There is nothing to encrypt.<•>Encrypting canceled.<•>There is nothing to decrypt.<•>Decrypting canceled.<•>Registered ." & vbCrLf & "Thank you for purchase ." & vbCrLf & "Restart the program ..<•>Wrong registration code.<•>Owner check activated for <•>Owner check is not active<•>Invaild old password" & vbCrLf & "Program exits<•>Please enter the membership type first.<•>Beam<•>Rename<•>unHide<•>Properties<•>Language<•>Delete all memberships<•>Program will exit to apply the new language<•>Files<•>Documents<•>Memberships<•>Now adding file :<•>Help contents<•>Contents<•> <•>Change login password<•>Deactiavte<•>Membership information deleted."
    ''' <summary>
    ''' The Arabic table must keep the same entry order as the English one, because callers pick a
    ''' message only by its index. Adding, removing or reordering an entry in one table without the
    ''' other shifts every later message.
    ''' </summary>
    Public Const LangArabic = "دخول<•>الرجاء إدخال كلمة المرور<•>خروج<•>تسجيل البرنامج<•>عن البرنامج<•>تعليمات<•>قائمة<•>أدوات<•>إضافة ملف أو مستند<•>إضافة كل ملفات مجلد<•>إضافة حساب<•>أدوات التشفير<•>إلغاء إخفاء كافة الملفات<•>حذف كافة الملفات<•>إعدادات الأمان<•>تشفير كل الملفات<•>فك تشفير كل الملفات المشفرة<•>اضغط واستمر بالضغط على عنصر لمزيد من الأدوات<•>إغلاق<•>إضافة كل ملفات مجلد<•>إضغط ابدأ للبدء<•>ابدأ<•>استعراض ..<•>بحث في هذا المجلد<•>إلغاء<•>اختر<•>تشفير ملفات<•>اسم الملف :<•>التقدم :<•>استعراض المجلدات<•>اختر مجلد<•>حجم الملف :<•>نوع الملف :<•>خصائص الملف<•>اسم المالك ( Owner name ) :<•>مفتاح التسجيل<•>تسجيل<•>شراء<•>• كلمة المرور<•>أدخل كلمة المرور القديمة :<•>تغيير<•>• التأكد من اسم المالك<•>إذا  كان  تم تثبيت  البرنامج  على بطاقة  الذاكرة" & vbCrLf & "بإمكانك تجنب تشغيل البرنامج من جهاز آخر عن" & vbCrLf & "طريق  نقل  البطاقة بجعل  البرنامج  يدقق على" & vbCrLf & "اسم المالك للجهاز .<•>تفعيل<•>اسم ونوع الحساب :<•>مثل : منتدى مايكروسوفت , بريد العمل , إلخ<•>اسم المستخدم :<•>كلمة المرور :<•>ملاحظات :<•>حفظ<•>معلومات الحساب<•>استمرار<•>تم<•>استبدال الملف القديم<•>تعذر إخفاء الملف<•>ارجع إلى محتويات التعليمات لمزيد من المعلومات<•>تحميل العناصر ..<•>اختر ملف أولاً<•>اكتب الأحرف الأولى من الملف للبحث عنه<•>تم العثور على :<•>لم يتم العثور على الملف في هذا المسار<•>تعذر البدء في تشفير الملف<•>تأكد من أن الملف غير مفتوح من قبل برنامج آخر<•>لم يتم العثور على الملف<•>تشفير <•>إلغاء تشفير ملفات<•>إلغاء تشفير <•>اختر مجلد أولاً<•>لم يتم العثور على الملف.<•>خصائص الملف<•>مشفر<•>ملف<•>سيتم إغلاق البرنامج لأسباب أمنية.<•>أدخل كلمة المرور الجديدة الخاصة بك :<•>نسخة مسجلة<•>أنت الآن في الوقت التجريبي للبرنامج , يمكنك تشغيل البرنامج لـ<•> مرات فقط , سجل البرنامج للحصول على نسخة كاملة<•>الوقت التجريبي إنتهى , سجل البرنامج لاستخدامه<•>انتهى الوقت التجريبي<•>تم حفظ كلمة المرور<•>تعذر حفظ كلمة المرور<•>كلمة المرور خاطئة<•>الملف مخفي الآن<•>تعذر إخفاء الملف<•>إلغاء إخفاء كافة المستندات<•>حذف كافة المستندات<•>تشفير كافة المستندات<•>إلغاء تشفير كل المستندات المشفرة<•>اسم الملف<•>الحساب<•>عرض<•>اسم المستند<•>فتح<•>الخروج على أية حال؟<•>يوجد حساب سابق بنفس اسم الحساب<•>تعذر تعديل معلومات الحساب<•>الملف <•>مفتوح من قبل برنامج آخر , أغلقه كي يستطيع البرنامج إخفاء الملف من الذاكرة<•>حذف <•>تم حذف الملف<•>تعذر حذف <•>قد يكون مفتوح من قبل برنامج آخر<•>تم إلغاء إخفاء الملف<•>تعذر إلغاء إخفاء الملف<•>لا يوجد شيء لحذفه<•>أدخل الاسم الجديد للملف<•>تعذرت إعادة تسمية الملف<•>لا يوجد شيء لإلغاء إخفائه<•>فك تشفير<•>تشفير<•>إلغاء تشفير الملف؟<•>لا يوجد شيء لتشفيره<•>تم إلغاء التشفير<•>لا يوجد شيء لفك تشفيره<•>فك التشفير ألغي<•>تم التسجيل ." & vbCrLf & "شكراً لشراء البرنامج" & vbCrLf & "أعد تشغيل البرنامج<•>مفتاح تسجيل خاطئ<•>تدقيق اسم المالك فعل لـ<•>تم إلغاء تدقيق اسم المالك<•>كلمة المرور القديمة خاطئة" & vbCrLf & "سيتم إغلاق البرنامج<•>أدخل نوع واسم الحساب أولاً<•>إرسال<•>إعادة تسمية<•>إلغاء الإخفاء<•>خصائص<•>اللغة<•>حذف كل الحسابات<•>أعد تشغيل البرنامج لتفعيل اللغة الجديدة<•>ملفات<•>مستندات<•>حسابات<•>يتم الآن إضافة :<•>محتويات التعليمات<•>المحتويات<•>محتويات التعليمات متوفرة باللغة الإنجليزية فقط<•>تغيير كلمة المرور<•>إلغاء التفعيل<•>تم حذف الحساب"
    ''' <summary>
    ''' Entry point that fills Lang first, then runs the dialog for as long as it stays open.
    ''' </summary>
    Public Sub Main()
        ' Must come before the form is built so that any form code reading Lang already finds it
        ' filled.
        ImportLanguage()

        ' Stored in a shared field of Codes rather than a local, so the instance stays reachable
        ' through Codes while the dialog is open.
        Codes.FrmPass = New FrmP
        ' ShowDialog blocks until the dialog closes. Main then goes on to dispose the form and
        ' return.
        Codes.FrmPass.ShowDialog()
        ' Under Mono a form left to the finalizer at exit can crash the process.
        Codes.FrmPass.Dispose()
    End Sub
    ''' <summary>
    ''' Picks the active table from the registry setting. It can be called again to reload Lang, but
    ''' it replaces the array and does not touch any form that already shows text.
    ''' </summary>
    Public Sub ImportLanguage()
        Dim LangKey As OpenNETCF.Win32.RegistryKey
        ' CreateSubKey opens the key, or creates it on a first run, so GetValue below always has a
        ' key to read.
        LangKey = OpenNETCF.Win32.Registry.LocalMachine.CreateSubKey("Software\SyrirelSoftware\Hide My Stuff\")

        ' When no "Lang" value exists, the default "English" is returned, so a fresh install shows
        ' English.
        Language = CStr(LangKey.GetValue("Lang", "English"))
        ' Closes the key straight after the single read, because the handle is not needed again.
        LangKey.Close()

        ' The match is on exact strings, so any value other than "Arabic" or "English" falls to
        ' the Else branch.
        Select Case Language
            Case "Arabic" : Lang = Split(LangArabic, "<•>")
            Case "English" : Lang = Split(LangEnglish, "<•>")
            ' Unknown or damaged settings still load the English table, so Lang is never left
            ' Nothing after this call.
            Case Else : Lang = Split(LangEnglish, "<•>")
        End Select
    End Sub


End Module
