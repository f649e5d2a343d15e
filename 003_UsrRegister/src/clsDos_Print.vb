''' <summary>
''' Holds the options for printing a weighment slip in memory only; this class neither loads nor
''' saves them.
''' </summary>
Public Class clsDos_Print

#Region " Variable Declaration "
    ''' <summary>
    ''' Until set, Boolean options are False, Integer widths and counts are 0 and captions are
    ''' Nothing, so a fresh instance has every optional item switched off.
    ''' </summary>
    Private m_Print_Charge As Boolean
    ''' <summary>
    ''' The Boolean fields here are set only through their own properties, and no property writes to
    ''' any other field, so turning one flag on never turns another on or off.
    ''' </summary>
    Private m_Print_User_Name As Boolean
    ''' <summary>
    ''' The setter stores the string reference it is given; .NET strings are immutable, so the
    ''' stored caption changes only when the setter is called again.
    ''' </summary>
    Private m_Net_Weight_Caption As String
    Private m_Print_Net_Wt As Boolean
    Private m_Print_Tare_Wt As Boolean
    Private m_Print_Gross_Wt As Boolean
    Private m_Print_Date As Boolean
    Private m_Print_Time As Boolean
    ''' <summary>
    ''' The Integer fields accept any Int32 value, and the getters return exactly what was last set.
    ''' </summary>
    Private m_Total_Width As Integer
    Private m_Slip_No_Caption As String
    Private m_Weight_Char As Integer
    Private m_Print_Operator_Sign As Boolean
    Private m_Print_Footer_Text As String
    Private m_Print_Footer As Boolean
    Private m_Mid_Width As Integer
    Private m_Column_Value_Width As Integer
    Private m_Column_Header_Width As Integer
    Private m_Bottom_Blank_Line As Integer
    Private m_Right_Space As Integer
    Private m_Left_Space As Integer
    Private m_Slip_Column As Integer
    Private m_Print_Line_End As Boolean
    ''' <summary>
    ''' The field and its property share the spelling Seprater, so renaming one leaves the other
    ''' unchanged.
    ''' </summary>
    Private m_Print_Line_Weight_Seprater As Boolean
    ''' <summary>
    ''' The tare date and gross date flags are separate from Print_Date, so all three can be set in
    ''' any combination.
    ''' </summary>
    Private m_Print_Tare_Date As Boolean
    Private m_Print_Gross_Date As Boolean
    Private m_Print_Address1 As Boolean
    Private m_Print_Address2 As Boolean
    Private m_Print_Comp_Name As Boolean
    ''' <summary>
    ''' This flag is only stored here; nothing in this class reads it.
    ''' </summary>
    Private m_Use_Generic_Printer As Boolean
    ''' <summary>
    ''' The price, amount, deduction, charge and final weight flags are independent: for example,
    ''' Print_Amount True with Print_Price False is kept exactly as set.
    ''' </summary>
    Private m_Print_Price As Boolean
    Private m_Print_Amount As Boolean
    Private m_Print_Deduction As Boolean
    Private m_Print_Final_Wt As Boolean

#End Region

#Region " Properties "
    ''' <summary>
    ''' Print_Time is independent of Print_Date: setting Print_Time True on a fresh instance leaves
    ''' Print_Date False.
    ''' </summary>
    Public Property Print_Time() As Boolean
        Get
            Return m_Print_Time
        End Get
        Set(ByVal Value As Boolean)
            m_Print_Time = Value
        End Set
    End Property
    ''' <summary>
    ''' Captions store Nothing or an empty string as given.
    ''' </summary>
    Public Property Net_Weight_Caption() As String
        Get
            Return m_Net_Weight_Caption
        End Get
        Set(ByVal Value As String)
            m_Net_Weight_Caption = Value
        End Set
    End Property
    ''' <summary>
    ''' No setter validates or clamps its value, so a negative or zero width, space or line count is
    ''' stored as given.
    ''' </summary>
    Public Property Total_Width() As Integer
        Get
            Return m_Total_Width
        End Get
        Set(ByVal Value As Integer)
            ' For example, setting Total_Width to -1 stores -1, and the getter then returns -1.
            m_Total_Width = Value
        End Set
    End Property
    ''' <summary>
    ''' clsDos_Print is a reference type with no copy method, so every variable that holds the same
    ''' instance sees this change at once.
    ''' </summary>
    Public Property Use_Generic_Printer() As Boolean
        Get
            Return m_Use_Generic_Printer
        End Get
        Set(ByVal Value As Boolean)
            m_Use_Generic_Printer = Value
        End Set
    End Property

    Public Property Print_Comp_Name() As Boolean
        Get
            Return m_Print_Comp_Name
        End Get
        Set(ByVal Value As Boolean)
            m_Print_Comp_Name = Value
        End Set
    End Property

    ''' <summary>
    ''' Address1 and Address2 are separate flags, so Print_Address2 can be True while Print_Address1
    ''' is False.
    ''' </summary>
    Public Property Print_Address1() As Boolean
        Get
            Return m_Print_Address1
        End Get
        Set(ByVal Value As Boolean)
            m_Print_Address1 = Value
        End Set
    End Property
    Public Property Print_Gross_Date() As Boolean
        Get
            Return m_Print_Gross_Date
        End Get
        Set(ByVal Value As Boolean)
            m_Print_Gross_Date = Value
        End Set
    End Property
    Public Property Print_Tare_Date() As Boolean
        Get
            Return m_Print_Tare_Date
        End Get
        Set(ByVal Value As Boolean)
            m_Print_Tare_Date = Value
        End Set
    End Property
    Public Property Print_Line_Weight_Seprater() As Boolean
        Get
            Return m_Print_Line_Weight_Seprater
        End Get
        Set(ByVal Value As Boolean)
            m_Print_Line_Weight_Seprater = Value
        End Set
    End Property
    Public Property Print_Line_End() As Boolean
        Get
            Return m_Print_Line_End
        End Get
        Set(ByVal Value As Boolean)
            m_Print_Line_End = Value
        End Set
    End Property
    ''' <summary>
    ''' Slip_Column keeps its default of 0 until set, and the getter returns 0 with no fallback
    ''' value.
    ''' </summary>
    Public Property Slip_Column() As Integer
        Get
            Return m_Slip_Column
        End Get
        Set(ByVal Value As Integer)
            m_Slip_Column = Value
        End Set
    End Property

    Public Property Print_Address2() As Boolean
        Get
            Return m_Print_Address2
        End Get
        Set(ByVal Value As Boolean)
            m_Print_Address2 = Value
        End Set
    End Property
    ''' <summary>
    ''' Left_Space and Right_Space are not checked against Total_Width: with Total_Width 8, setting
    ''' Left_Space 5 and Right_Space 5 keeps both values, although their sum is 10.
    ''' </summary>
    Public Property Left_Space() As Integer
        Get
            Return m_Left_Space
        End Get
        Set(ByVal Value As Integer)
            m_Left_Space = Value
        End Set
    End Property
    Public Property Right_Space() As Integer
        Get
            Return m_Right_Space
        End Get
        Set(ByVal Value As Integer)
            m_Right_Space = Value
        End Set
    End Property
    ''' <summary>
    ''' Bottom_Blank_Line starts at 0 and may be set to a negative value, which the getter returns
    ''' unchanged.
    ''' </summary>
    Public Property Bottom_Blank_Line() As Integer
        Get
            Return m_Bottom_Blank_Line
        End Get
        Set(ByVal Value As Integer)
            m_Bottom_Blank_Line = Value
        End Set
    End Property
    Public Property Column_Header_Width() As Integer
        Get
            Return m_Column_Header_Width
        End Get
        Set(ByVal Value As Integer)
            m_Column_Header_Width = Value
        End Set
    End Property
    ''' <summary>
    ''' For example, with Total_Width 40, Column_Header_Width 15 and Mid_Width 3, a
    ''' Column_Value_Width of 30 is accepted, although the three widths add up to 48.
    ''' </summary>
    Public Property Column_Value_Width() As Integer
        Get
            Return m_Column_Value_Width
        End Get
        Set(ByVal Value As Integer)
            m_Column_Value_Width = Value
        End Set
    End Property
    ''' <summary>
    ''' No setter relates the widths to each other, so Column_Header_Width, Mid_Width and
    ''' Column_Value_Width are never checked against Total_Width.
    ''' </summary>
    Public Property Mid_Width() As Integer
        Get
            Return m_Mid_Width
        End Get
        Set(ByVal Value As Integer)
            m_Mid_Width = Value
        End Set
    End Property
    ''' <summary>
    ''' Print_Footer True with Print_Footer_Text still Nothing is a state this class allows, so code
    ''' that reads both properties can receive True together with a Nothing text.
    ''' </summary>
    Public Property Print_Footer() As Boolean
        Get
            Return m_Print_Footer
        End Get
        Set(ByVal Value As Boolean)
            m_Print_Footer = Value
        End Set
    End Property
    ''' <summary>
    ''' The footer text is stored independently of Print_Footer; setting one does not change the
    ''' other.
    ''' </summary>
    Public Property Print_Footer_Text() As String
        Get
            Return m_Print_Footer_Text
        End Get
        Set(ByVal Value As String)
            m_Print_Footer_Text = Value
        End Set
    End Property
    Public Property Print_Operator_Sign() As Boolean
        Get
            Return m_Print_Operator_Sign
        End Get
        Set(ByVal Value As Boolean)
            m_Print_Operator_Sign = Value
        End Set
    End Property
    ''' <summary>
    ''' Like Net_Weight_Caption, Slip_No_Caption returns Nothing until its setter has been called.
    ''' </summary>
    Public Property Slip_No_Caption() As String
        Get
            Return m_Slip_No_Caption
        End Get
        Set(ByVal Value As String)
            m_Slip_No_Caption = Value
        End Set
    End Property
    ''' <summary>
    ''' The gross, tare and net weight flags are separate: setting only Print_Net_Wt True leaves
    ''' Print_Gross_Wt and Print_Tare_Wt False.
    ''' </summary>
    Public Property Print_Gross_Wt() As Boolean
        Get
            Return m_Print_Gross_Wt
        End Get
        Set(ByVal Value As Boolean)
            m_Print_Gross_Wt = Value
        End Set
    End Property
    Public Property Print_Tare_Wt() As Boolean
        Get
            Return m_Print_Tare_Wt
        End Get
        Set(ByVal Value As Boolean)
            m_Print_Tare_Wt = Value
        End Set
    End Property
    Public Property Print_Net_Wt() As Boolean
        Get
            Return m_Print_Net_Wt
        End Get
        Set(ByVal Value As Boolean)
            m_Print_Net_Wt = Value
        End Set
    End Property
    ''' <summary>
    ''' Weight_Char is an Integer with no range check, and its value is 0 until set.
    ''' </summary>
    Public Property Weight_Char() As Integer
        Get
            Return m_Weight_Char
        End Get
        Set(ByVal Value As Integer)
            m_Weight_Char = Value
        End Set
    End Property
    Public Property Print_Date() As Boolean
        Get
            Return m_Print_Date
        End Get
        Set(ByVal Value As Boolean)
            m_Print_Date = Value
        End Set
    End Property
    ''' <summary>
    ''' Print_User_Name and Print_Operator_Sign are distinct flags, and neither setter affects the
    ''' other.
    ''' </summary>
    Public Property Print_User_Name() As Boolean
        Get
            Return m_Print_User_Name
        End Get
        Set(ByVal Value As Boolean)
            m_Print_User_Name = Value
        End Set
    End Property

    Public Property Print_Charge() As Boolean
        Get
            Return m_Print_Charge
        End Get
        Set(ByVal Value As Boolean)
            m_Print_Charge = Value
        End Set
    End Property

    ''' <summary>
    ''' Print_Final_Wt is stored apart from the gross, tare and net weight flags, so setting it does
    ''' not change them.
    ''' </summary>
    Public Property Print_Final_Wt() As Boolean
        Get
            Return m_Print_Final_Wt
        End Get
        Set(ByVal Value As Boolean)
            m_Print_Final_Wt = Value
        End Set
    End Property

    Public Property Print_Deduction() As Boolean
        Get
            Return m_Print_Deduction
        End Get
        Set(ByVal Value As Boolean)
            m_Print_Deduction = Value
        End Set
    End Property

    ''' <summary>
    ''' No setter raises an event or notifies other code, so a change is seen only by code that
    ''' reads the property afterwards.
    ''' </summary>
    Public Property Print_Amount() As Boolean
        Get
            Return m_Print_Amount
        End Get
        Set(ByVal Value As Boolean)
            m_Print_Amount = Value
        End Set
    End Property

    ''' <summary>
    ''' The class does not override Equals, so two instances that hold identical options are still
    ''' unequal under Equals, which compares them by reference.
    ''' </summary>
    Public Property Print_Price() As Boolean
        Get
            Return m_Print_Price
        End Get
        Set(ByVal Value As Boolean)
            m_Print_Price = Value
        End Set
    End Property

#End Region

End Class
