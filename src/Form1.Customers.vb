' Fills two combo boxes on Form4 with fixed choice lists, hides status-bar labels when their
' one-shot timers fire, and opens Form5 at a chosen screen position. Both Form5 openers use the
' same placement rule. If either text box Form5LBox1 or Form5TBox1 is empty, Form5 is aligned to
' this form's top edge and centered horizontally on it; otherwise the two boxes supply its Left
' and Top. The customer button also hands the text of CNumberBoxF1 to Form5, and the nested Rooms
' class is a plain record of string fields with no behavior.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends a placeholder, 232 country names and a blank entry to Form4.CountryCombo1, then
    ''' selects the placeholder. Items.Add only appends, so calling this again without clearing the
    ''' list first adds every entry a second time.
    ''' </summary>
    Public Sub CustomerCountry()
        ' The placeholder is index 0, and the names follow in the order written here, so Andorra
        ' is index 1 and Zimbabwe index 232. Inserting or removing a name shifts the index of
        ' every name after it.
        Form4.CountryCombo1.Items.Add("- Choose one -")
        Form4.CountryCombo1.Items.Add("Andorra")
        Form4.CountryCombo1.Items.Add("Afghanistan")
        Form4.CountryCombo1.Items.Add("Antigua and Barbuda")
        Form4.CountryCombo1.Items.Add("Anguilla")
        Form4.CountryCombo1.Items.Add("Albania")
        Form4.CountryCombo1.Items.Add("Armenia")
        Form4.CountryCombo1.Items.Add("Netherlands Antilles")
        Form4.CountryCombo1.Items.Add("Angola")
        Form4.CountryCombo1.Items.Add("Antarctica")
        Form4.CountryCombo1.Items.Add("Argentina")
        Form4.CountryCombo1.Items.Add("American Samoa")
        Form4.CountryCombo1.Items.Add("Australia")
        Form4.CountryCombo1.Items.Add("Austria")
        Form4.CountryCombo1.Items.Add("Aruba")
        Form4.CountryCombo1.Items.Add("Azerbaijan")
        Form4.CountryCombo1.Items.Add("Bosnia and Herzegowina")
        Form4.CountryCombo1.Items.Add("Barbados")
        Form4.CountryCombo1.Items.Add("Bangladesh")
        Form4.CountryCombo1.Items.Add("Belgium")
        Form4.CountryCombo1.Items.Add("Burkina Faso")
        Form4.CountryCombo1.Items.Add("Bulgaria")
        Form4.CountryCombo1.Items.Add("Bahrain")
        Form4.CountryCombo1.Items.Add("Burundi")
        Form4.CountryCombo1.Items.Add("Benin")
        Form4.CountryCombo1.Items.Add("Bermuda")
        Form4.CountryCombo1.Items.Add("Brunei Darussalam")
        Form4.CountryCombo1.Items.Add("Bolivia")
        Form4.CountryCombo1.Items.Add("Brazil")
        Form4.CountryCombo1.Items.Add("Bahamas")
        Form4.CountryCombo1.Items.Add("Bhutan")
        Form4.CountryCombo1.Items.Add("Bouvet Island")
        Form4.CountryCombo1.Items.Add("Botswana")
        Form4.CountryCombo1.Items.Add("Belarus")
        Form4.CountryCombo1.Items.Add("Belize")
        Form4.CountryCombo1.Items.Add("Canada")
        Form4.CountryCombo1.Items.Add("Cocos (Keeling) Islands")
        Form4.CountryCombo1.Items.Add("Central African Republic")
        Form4.CountryCombo1.Items.Add("Congo")
        Form4.CountryCombo1.Items.Add("Congo, Democratic Republic of the (Zaire)")
        Form4.CountryCombo1.Items.Add("Switzerland")
        Form4.CountryCombo1.Items.Add("Cote D'Ivoire")
        Form4.CountryCombo1.Items.Add("Cook Islands")
        Form4.CountryCombo1.Items.Add("Chile")
        Form4.CountryCombo1.Items.Add("Cameroon")
        Form4.CountryCombo1.Items.Add("China")
        Form4.CountryCombo1.Items.Add("Colombia")
        Form4.CountryCombo1.Items.Add("Costa Rica")
        Form4.CountryCombo1.Items.Add("Cape Verde")
        Form4.CountryCombo1.Items.Add("Christmas Island")
        Form4.CountryCombo1.Items.Add("Cyprus")
        Form4.CountryCombo1.Items.Add("Czech Republic")
        Form4.CountryCombo1.Items.Add("France")
        Form4.CountryCombo1.Items.Add("Germany")
        Form4.CountryCombo1.Items.Add("Djibouti")
        Form4.CountryCombo1.Items.Add("Denmark")
        Form4.CountryCombo1.Items.Add("Dominica")
        Form4.CountryCombo1.Items.Add("Dominican Republic")
        Form4.CountryCombo1.Items.Add("Ethiopia")
        Form4.CountryCombo1.Items.Add("Algeria")
        Form4.CountryCombo1.Items.Add("Ecuador")
        Form4.CountryCombo1.Items.Add("Estonia")
        Form4.CountryCombo1.Items.Add("Egypt")
        Form4.CountryCombo1.Items.Add("Western Sahara")
        Form4.CountryCombo1.Items.Add("Eritrea")
        Form4.CountryCombo1.Items.Add("Spain")
        Form4.CountryCombo1.Items.Add("Finland")
        Form4.CountryCombo1.Items.Add("Fiji")
        Form4.CountryCombo1.Items.Add("Falkland Islands (Malvinas)")
        Form4.CountryCombo1.Items.Add("Micronesia, Federated States of")
        Form4.CountryCombo1.Items.Add("Faroe Islands")
        Form4.CountryCombo1.Items.Add("Gabon")
        Form4.CountryCombo1.Items.Add("Grenada")
        Form4.CountryCombo1.Items.Add("Georgia")
        Form4.CountryCombo1.Items.Add("French Guiana")
        Form4.CountryCombo1.Items.Add("Ghana")
        Form4.CountryCombo1.Items.Add("Gibraltar")
        Form4.CountryCombo1.Items.Add("Greenland")
        Form4.CountryCombo1.Items.Add("Gambia")
        Form4.CountryCombo1.Items.Add("Guinea")
        Form4.CountryCombo1.Items.Add("Guadeloupe")
        Form4.CountryCombo1.Items.Add("Equatorial Guinea")
        Form4.CountryCombo1.Items.Add("Greece")
        Form4.CountryCombo1.Items.Add("South Georgia/S. Sandwich Islands")
        Form4.CountryCombo1.Items.Add("Guatemala")
        Form4.CountryCombo1.Items.Add("Guam")
        Form4.CountryCombo1.Items.Add("Guinea-Bissau")
        Form4.CountryCombo1.Items.Add("Guyana")
        Form4.CountryCombo1.Items.Add("Hong Kong")
        Form4.CountryCombo1.Items.Add("Heard and Mc Donald Islands")
        Form4.CountryCombo1.Items.Add("Honduras")
        Form4.CountryCombo1.Items.Add("Croatia")
        Form4.CountryCombo1.Items.Add("Haiti")
        Form4.CountryCombo1.Items.Add("Hungary")
        Form4.CountryCombo1.Items.Add("Indonesia")
        Form4.CountryCombo1.Items.Add("Ireland")
        Form4.CountryCombo1.Items.Add("Israel")
        Form4.CountryCombo1.Items.Add("India")
        Form4.CountryCombo1.Items.Add("British Indian Ocean Territory")
        Form4.CountryCombo1.Items.Add("Iceland")
        Form4.CountryCombo1.Items.Add("Italy")
        Form4.CountryCombo1.Items.Add("Jamaica")
        Form4.CountryCombo1.Items.Add("Japan")
        Form4.CountryCombo1.Items.Add("Jordan")
        Form4.CountryCombo1.Items.Add("Kenya")
        Form4.CountryCombo1.Items.Add("Kyrgyzstan")
        Form4.CountryCombo1.Items.Add("Cambodia")
        Form4.CountryCombo1.Items.Add("Kiribati")
        Form4.CountryCombo1.Items.Add("Comoros")
        Form4.CountryCombo1.Items.Add("Saint Kitts and Nevis")
        Form4.CountryCombo1.Items.Add("Korea, Republic of")
        Form4.CountryCombo1.Items.Add("Kuwai")
        Form4.CountryCombo1.Items.Add("Cayman Islands")
        Form4.CountryCombo1.Items.Add("Kazakhstan")
        Form4.CountryCombo1.Items.Add("Lao Peoples Democratic Republic")
        Form4.CountryCombo1.Items.Add("Lebanon")
        Form4.CountryCombo1.Items.Add("Saint Lucia")
        Form4.CountryCombo1.Items.Add("Liechtenstein")
        Form4.CountryCombo1.Items.Add("Sri Lanka")
        Form4.CountryCombo1.Items.Add("Liberia")
        Form4.CountryCombo1.Items.Add("Lesotho")
        Form4.CountryCombo1.Items.Add("Lithuania")
        Form4.CountryCombo1.Items.Add("Luxembourg")
        Form4.CountryCombo1.Items.Add("Latvia")
        Form4.CountryCombo1.Items.Add("Morocco")
        Form4.CountryCombo1.Items.Add("Monaco")
        Form4.CountryCombo1.Items.Add("Moldova, Republic of")
        Form4.CountryCombo1.Items.Add("Madagascar")
        Form4.CountryCombo1.Items.Add("Marshall Islands")
        Form4.CountryCombo1.Items.Add("Macedonia")
        Form4.CountryCombo1.Items.Add("Mali")
        Form4.CountryCombo1.Items.Add("Myanmar")
        Form4.CountryCombo1.Items.Add("Mongolia")
        Form4.CountryCombo1.Items.Add("Macau")
        Form4.CountryCombo1.Items.Add("Northern Mariana Islands")
        Form4.CountryCombo1.Items.Add("Martinique")
        Form4.CountryCombo1.Items.Add("Mauritania")
        Form4.CountryCombo1.Items.Add("Montserrat")
        Form4.CountryCombo1.Items.Add("Malta")
        Form4.CountryCombo1.Items.Add("Mauritius")
        Form4.CountryCombo1.Items.Add("Maldives")
        Form4.CountryCombo1.Items.Add("Malawi")
        Form4.CountryCombo1.Items.Add("Mexico")
        Form4.CountryCombo1.Items.Add("Malaysia")
        Form4.CountryCombo1.Items.Add("Mozambique")
        Form4.CountryCombo1.Items.Add("Namibia")
        Form4.CountryCombo1.Items.Add("New Caledonia")
        Form4.CountryCombo1.Items.Add("Niger")
        Form4.CountryCombo1.Items.Add("Norfolk Island")
        Form4.CountryCombo1.Items.Add("Nigeria")
        Form4.CountryCombo1.Items.Add("Nicaragua")
        Form4.CountryCombo1.Items.Add("Netherlands")
        Form4.CountryCombo1.Items.Add("Norway")
        Form4.CountryCombo1.Items.Add("Nepal")
        Form4.CountryCombo1.Items.Add("Nauru")
        Form4.CountryCombo1.Items.Add("Niue")
        Form4.CountryCombo1.Items.Add("New Zealand")
        Form4.CountryCombo1.Items.Add("Oman")
        Form4.CountryCombo1.Items.Add("Panama")
        Form4.CountryCombo1.Items.Add("Peru")
        Form4.CountryCombo1.Items.Add("French Polynesia")
        Form4.CountryCombo1.Items.Add("Papua New Guinea")
        Form4.CountryCombo1.Items.Add("Philippines")
        Form4.CountryCombo1.Items.Add("Pakistan")
        Form4.CountryCombo1.Items.Add("Poland")
        Form4.CountryCombo1.Items.Add("Saint Pierre and Miquelon")
        Form4.CountryCombo1.Items.Add("Pitcairn")
        Form4.CountryCombo1.Items.Add("Puerto Rico")
        Form4.CountryCombo1.Items.Add("Palestinian Territory, Occupied")
        Form4.CountryCombo1.Items.Add("Portugal")
        Form4.CountryCombo1.Items.Add("Palau")
        Form4.CountryCombo1.Items.Add("Paraguay")
        Form4.CountryCombo1.Items.Add("Qatar")
        Form4.CountryCombo1.Items.Add("Reunion")
        Form4.CountryCombo1.Items.Add("Romania")
        Form4.CountryCombo1.Items.Add("Russian Federation")
        Form4.CountryCombo1.Items.Add("Rwanda")
        Form4.CountryCombo1.Items.Add("Saudi Arabia")
        Form4.CountryCombo1.Items.Add("Solomon Islands")
        Form4.CountryCombo1.Items.Add("Seychelles")
        Form4.CountryCombo1.Items.Add("Sweden")
        Form4.CountryCombo1.Items.Add("Singapore")
        Form4.CountryCombo1.Items.Add("St. Helena")
        Form4.CountryCombo1.Items.Add("Slovenia")
        Form4.CountryCombo1.Items.Add("Svalbard and Jan Mayen Islands")
        Form4.CountryCombo1.Items.Add("Slovakia (Slovak Republic)")
        Form4.CountryCombo1.Items.Add("Sierra Leone")
        Form4.CountryCombo1.Items.Add("San Marino")
        Form4.CountryCombo1.Items.Add("Senegal")
        Form4.CountryCombo1.Items.Add("Somalia")
        Form4.CountryCombo1.Items.Add("Suriname")
        Form4.CountryCombo1.Items.Add("Sao Tome and Principe")
        Form4.CountryCombo1.Items.Add("El Salvador")
        Form4.CountryCombo1.Items.Add("Swaziland")
        Form4.CountryCombo1.Items.Add("Turks and Caicos Islands")
        Form4.CountryCombo1.Items.Add("Chad")
        Form4.CountryCombo1.Items.Add("French Southern Territories")
        Form4.CountryCombo1.Items.Add("Togo")
        Form4.CountryCombo1.Items.Add("Thailand")
        Form4.CountryCombo1.Items.Add("Tajikistan")
        Form4.CountryCombo1.Items.Add("Tokelau")
        Form4.CountryCombo1.Items.Add("Turkmenistan")
        Form4.CountryCombo1.Items.Add("Tunisia")
        Form4.CountryCombo1.Items.Add("Tonga")
        Form4.CountryCombo1.Items.Add("East Timor")
        Form4.CountryCombo1.Items.Add("Turkey")
        Form4.CountryCombo1.Items.Add("Trinidad and Tobago")
        Form4.CountryCombo1.Items.Add("Tuvalu")
        Form4.CountryCombo1.Items.Add("Taiwan")
        Form4.CountryCombo1.Items.Add("Tanzania, United Republic of")
        Form4.CountryCombo1.Items.Add("Ukraine")
        Form4.CountryCombo1.Items.Add("Uganda")
        Form4.CountryCombo1.Items.Add("United Arab Emirates")
        Form4.CountryCombo1.Items.Add("United Kingdom")
        Form4.CountryCombo1.Items.Add("United States Minor Outlying Islands")
        Form4.CountryCombo1.Items.Add("United States of America")
        Form4.CountryCombo1.Items.Add("Uruguay")
        Form4.CountryCombo1.Items.Add("Uzbekistan")
        Form4.CountryCombo1.Items.Add("Vatican City State (Holy See)")
        Form4.CountryCombo1.Items.Add("Saint Vincent and the Grenadines")
        Form4.CountryCombo1.Items.Add("Venezuela")
        Form4.CountryCombo1.Items.Add("Virgin Islands (British)")
        Form4.CountryCombo1.Items.Add("Virgin Islands (U.S.)")
        Form4.CountryCombo1.Items.Add("Viet Nam")
        Form4.CountryCombo1.Items.Add("Vanuatu")
        Form4.CountryCombo1.Items.Add("Wallis and Futuna Islands")
        Form4.CountryCombo1.Items.Add("Samoa")
        Form4.CountryCombo1.Items.Add("Yemen")
        Form4.CountryCombo1.Items.Add("Mayotte")
        Form4.CountryCombo1.Items.Add("Yugoslavia")
        Form4.CountryCombo1.Items.Add("South Africa")
        Form4.CountryCombo1.Items.Add("Zambia")
        Form4.CountryCombo1.Items.Add("Zimbabwe")
        ' A blank entry ends the list at index 233, so the user can pick an empty country as well
        ' as the placeholder.
        Form4.CountryCombo1.Items.Add("")
        ' Selecting index 0 makes the combo show the placeholder text instead of a country when
        ' the form first appears. Changing SelectedIndex raises the combo's SelectedIndexChanged
        ' event just as a user choice would.
        Form4.CountryCombo1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Follows the same pattern as CustomerCountry for Form4.CardCombo1: a placeholder at index 0,
    ''' then Visa, MasterCard and American Express at indexes 1 to 3, with no blank entry. Repeated
    ''' calls append duplicates.
    ''' </summary>
    Public Sub CustomerCards()
        Form4.CardCombo1.Items.Add("- Choose one -")
        Form4.CardCombo1.Items.Add("Visa")
        Form4.CardCombo1.Items.Add("MasterCard")
        Form4.CardCombo1.Items.Add("American Express")
        ' Starts the card combo on the placeholder so that no card type appears chosen.
        Form4.CardCombo1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' One-shot timer handler: whatever enables StatusL3 causes ToolStripStatusLabel3 to disappear
    ''' after one timer interval.
    ''' </summary>
    Private Sub StatusL3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusL3.Tick
        ToolStripStatusLabel3.Visible = False
        ' Disabling the timer inside its own Tick stops further ticks, so the label is hidden
        ' once. The timer must be enabled again before it can hide the label the next time.
        StatusL3.Enabled = False
    End Sub

    ''' <summary>
    ''' Menu entry that opens Form5. Its placement logic is repeated line for line in
    ''' CustomerButton1_Click, so both must be changed together if Form5 is to land in the same
    ''' place from either entry point.
    ''' </summary>
    Private Sub CustomerManageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CustomerManageToolStripMenuItem.Click
        ' Show is modeless and runs before the position is set, so Form5 becomes visible first and
        ' is then moved.
        Form5.Show()
        ' Or evaluates both sides, but each side is only a Text read. The stored pair is used only
        ' when both boxes hold text; otherwise Form5 falls back to centering.
        If Form5LBox1.Text = "" Or Form5TBox1.Text = "" Then
            Form5.Top = Me.Top
            ' Both branches compute Me.Left + (Me.Width - Form5.Width) / 2, written two ways. The
            ' result centers Form5 horizontally over this form, and Form5 extends past both edges
            ' when it is the wider form.
            If Me.Width >= Form5.Width Then
                ' Example: a Left of 100, a Width of 800 and a Form5 width of 400 give 100 + 200 =
                ' 300. The division yields a Double, and CInt rounds halves to the even integer,
                ' so with a width difference of 401 the value 100 + 200.5 = 300.5 becomes 300.
                Form5.Left = CInt(Me.Left + (Me.Width - Form5.Width) / 2)
            Else
                ' Example: a Left of 100, a Width of 300 and a Form5 width of 500 give 100 - 100 =
                ' 0, so Form5 overhangs this form by 100 pixels on each side. A negative result is
                ' accepted and can leave Form5 partly outside the visible screen.
                Form5.Left = CInt(Me.Left - (Form5.Width - Me.Width) / 2)
            End If
        Else
            ' CInt converts the box text to an integer. Text that is not numeric, such as "abc",
            ' makes CInt throw InvalidCastException, and the rest of the handler does not run.
            ' Decimal text such as "12.5" is rounded to 12.
            Form5.Left = CInt(Form5LBox1.Text)
            Form5.Top = CInt(Form5TBox1.Text)
        End If
    End Sub

    Private Sub StatusL6_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusL6.Tick
        ToolStripStatusLabel6.Visible = False
        StatusL6.Enabled = False
    End Sub

    ''' <summary>
    ''' Button counterpart of the menu handler: it places Form5 the same way, then adds one step
    ''' that passes a value across.
    ''' </summary>
    Private Sub CustomerButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CustomerButton1.Click
        Form5.Show()
        ' Same rule as the menu handler: both boxes must hold text before the stored Left and Top
        ' are used.
        If Form5LBox1.Text = "" Or Form5TBox1.Text = "" Then
            Form5.Top = Me.Top
            If Me.Width >= Form5.Width Then
                Form5.Left = CInt(Me.Left + (Me.Width - Form5.Width) / 2)
            Else
                Form5.Left = CInt(Me.Left - (Form5.Width - Me.Width) / 2)
            End If
        Else
            Form5.Left = CInt(Form5LBox1.Text)
            Form5.Top = CInt(Form5TBox1.Text)
        End If
        ' The text is copied after Show, so Form5 has already loaded when NumberBoxF1 receives it.
        ' If either CInt above throws, this copy is skipped.
        Form5.NumberBoxF1.Text = CNumberBoxF1.Text
    End Sub

    ''' <summary>
    ''' Nested inside Form1 as a holder of eight public string fields, with no constructor or
    ''' methods. A new instance starts with every field set to Nothing.
    ''' </summary>
    Public Class Rooms
        ''' <summary>
        ''' Every value is stored as text, so any numeric use needs a conversion that can fail on
        ''' text that does not parse.
        ''' </summary>
        Public rName, rTSecs, rColor As String
        ''' <summary>
        ''' The five rX fields are separate members rather than an array, so code that reaches them
        ''' by position has to name each one.
        ''' </summary>
        Public rX1, rX2, rX3, rX4, rX5 As String
    End Class
End Class
