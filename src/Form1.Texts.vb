' Holds Form1's two-language interface texts and a few shared state fields, plus the form's
' Dispose override. Each text is an array indexed by language: index 0 is Hungarian and index 1 is
' English, as the comment on language_ID says, and language_ID holds the current index (starting
' at 0). The field-name arrays have a third, upper-case entry that those two language indexes
' never pick. Dispose frees the designer's component container before handing off to the base
' form.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Boolean, String, Array, Integer"
    Public openedfile As Boolean = False

    'Language_0: hu, Language_1: eng
    Dim language_ID As Int16 = 0

    ''' <summary>
    ''' Field-name arrays have three entries. Reading them with language_ID gives the Hungarian or
    ''' English caption, and index 2 holds the fixed upper-case key. For example, varname_pointID(1)
    ''' is "Point name" and varname_pointID(2) is "POINT_ID".
    ''' </summary>
    Dim varname_pointID As String() = New String(2) {"Azonosító", "Point name", "POINT_ID"}
    Dim varname_formName As String() = New String(2) {"Képződmények", "Formations", "FORMATIONS"}
    Dim varname_persList As String() = New String(2) {"Leírók", "Observers", "OBSERVERS"}
    Dim varname_dateName As String() = New String(2) {"Dátum", "Date", "DATE"}
    Dim varname_latName As String() = New String(2) {"Latitude", "Latitude", "LAT"}
    Dim varname_lonName As String() = New String(2) {"Longitude", "Longitude", "LON"}
    Dim varname_elevName As String() = New String(2) {"Magasság", "Elevation", "ELEV"}
    Dim varname_typeName As String() = New String(2) {"Feltárás típusa", "Type of outcrop", "TYPE"}
    Dim varname_impName As String() = New String(2) {"Jelentősség", "Importance", "IMPORTANCE"}
    Dim varname_locName As String() = New String(2) {"Helyszín", "Location", "LOCATION"}
    Dim varname_litoName As String() = New String(2) {"Litológia", "Lithology", "LITHOLOGY"}
    Dim varname_stratName As String() = New String(2) {"Rétegsor", "Stratigraphy", "STRATIGRAPHY"}
    Dim varname_measName As String() = New String(2) {"Mérések", "Measurements", "MEASURES"}
    Dim varname_fossName As String() = New String(2) {"Fosszíliák", "Fossils", "FOSSILS"}
    Dim varname_photoName As String() = New String(2) {"Fotók", "Photos", "PHOTOS"}
    Dim varname_sampName As String() = New String(2) {"Minták", "Samples", "SAMPLES"}
    Dim varname_noteName As String() = New String(2) {"Megjegyzés", "Note", "NOTE"}
    Dim varname_aliasName As String() = New String(2) {"Alias", "Alias", "ALIAS"}
    ''' <summary>
    ''' Unlike the other field-name arrays, the two language entries here differ from the upper-case
    ''' key in form as well as language.
    ''' </summary>
    Dim varname_urlName As String() = New String(2) {"photo1_url_adatok", "photo1_url_data", "PHOTO_URL"}

    ''' <summary>
    ''' Label and message arrays have only two entries. Reading them with index 2, which is valid
    ''' for the varname arrays, would raise an IndexOutOfRangeException.
    ''' </summary>
    Dim lblname_pointNo As String() = New String(1) {"Pontok száma", "Total number of points"}
    Dim lblname_pointNo2 As String() = New String(1) {"Kiválasztva a", "Selected point"}
    Dim lblname_selform As String() = New String(1) {"A kiválasztott képződmény", "The selsected formation"}

    Dim msgname_askSave As String() = New String(1) {"Elmentsük előbb a pontokat?", "Do you want to save the points?"}
    Dim msgname_noPoints As String() = New String(1) {"Nincsenek pontok!", "There are no points!"}
    Dim msgname_doublePoints As String() = New String(1) {"Már szerepel ez a kód! Felülírjuk?", "This ID already exists! Overwrite it?"}
    ''' <summary>
    ''' The trailing space here and the leading space in msgname_invalidChar1 let the two be joined
    ''' around a character. msgname_invalidChar2 is the complete sentence that needs no inserted
    ''' character.
    ''' </summary>
    Dim msgname_the As String() = New String(1) {"A ", "The "}
    Dim msgname_invalidChar1 As String() = New String(1) {" karakter nem használható!", " character is not available!"}
    Dim msgname_invalidChar2 As String() = New String(1) {"A karakter nem használható!", "This character is not available!"}
    Dim msgname_invalidNumval As String() = New String(1) {"Helytelen szám érték!", "Invalid numeric value!"}
    ''' <summary>
    ''' The range hints (±90, ±180, 0 to 360) are paired with example-format hints that show both a
    ''' dot and a comma as the decimal separator.
    ''' </summary>
    Dim msgname_correct90 As String() = New String(1) {"Helyesen: -90<=x<=90", "Correctly: -90<=x<=90"}
    Dim msgname_invalidNumform As String() = New String(1) {"Helytelen szám formátum!", "Invalid numeric format!"}
    Dim msgname_correctLat As String() = New String(1) {"Helyesen: 47.23134 vagy 47,23134", "Correctly: 47.23134 or 47,23135"}
    Dim msgname_correct180 As String() = New String(1) {"Helyesen: -180<=x<=180", "Correctly: -180<=x<=180"}
    Dim msgname_correctLon As String() = New String(1) {"Helyesen: 19.23134 vagy 19,23134", "Correctly: 19.23134 or 19,23135"}
    Dim msgname_correctElev As String() = New String(1) {"Helyesen: 143.1 vagy 143,1", "Correctly: 143.1 or 143,2"}
    Dim msgname_noPerson As String() = New String(1) {"A leírók mező nincs kitöltve!", "The observers field is empty!"}
    Dim msgname_noType As String() = New String(1) {"A feltárás típusa nincs megadva!", "The outcrop type field is empty!"}
    Dim msgname_noLoc As String() = New String(1) {"A helyzet mező nincs kitöltve!", "The location field is empty!"}
    Dim msgname_noLitho As String() = New String(1) {"A litológia mező nincs kitöltve!", "The lithology field is empty!"}
    Dim msgname_noForm As String() = New String(1) {"A képződmények mező nincs kitöltve!", "The formation field is empty!"}
    Dim msgname_correct360 As String() = New String(1) {"Helyesen: 0<=x<=360", "Correctly: 0<=x<=360"}
    ''' <summary>
    ''' The compass letters are localized, so the Hungarian hint lists É, D, K, NY where the English
    ''' one lists N, S, E, W.
    ''' </summary>
    Dim msgname_correctDir As String() = New String(1) {"Helyesen: 120, vagy É, D, K, NY", "Correctly: 120, or N, S, E, W"}
    Dim msgname_deleteAll As String() = New String(1) {"Mindent pont törlődni fog!", "All points will be deleted!"}
    Dim msgname_askGo As String() = New String(1) {"Mehet?", "Shall we proceed?"}

    Dim msgname_selfromList As String() = New String(1) {"A listából válassz!", "Select from the list please!"}
    Dim msgname_noSemicol As String() = New String(1) {"A ; karakter nem szerpelhet a névben!", "The ; character can't be used!"}
    Dim msgname_noFossil As String() = New String(1) {"A fosszília neve nincs megadva!", "The name of the fossil is missing!"}
    Dim msgname_noSample As String() = New String(1) {"A minta azonosító nincs megadva!", "The sample ID is missing!"}
    Dim msgname_noSenicol2 As String() = New String(1) {"A ; karakter nem szerpelhet kép elérési útjában!", "The ; character can't be used in the filename!"}
    Dim msgname_selSlickdir As String() = New String(1) {"Válaszd ki a karc térfelét a síkon!", "Select the half of the scarp ont he plain!"}
    Dim msgname_selType As String() = New String(1) {"Válassz típust!", "Select Type!"}

    ''' <summary>
    ''' A public counter that starts at 0 and can be read or changed from outside the form.
    ''' </summary>
    Public sorok As Integer = 0
#End Region
    ''' <summary>
    ''' A private counter that starts at 0, declared outside the region that holds the text tables.
    ''' </summary>
    Private deleted As Integer = 0

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally ensures MyBase.Dispose still runs if disposing the component container
        ' throws.
        Try
            ' When disposing is False, Dispose is being called from finalization, so the managed
            ' components are left alone. The container is also Nothing if the designer never
            ' created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

End Class
