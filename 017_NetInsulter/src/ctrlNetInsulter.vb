Imports System.ComponentModel

<System.ComponentModel.DefaultPropertyAttribute("InsultCategory")> Partial Public Class ctrlNetInsulter

    ''' <summary>
    ''' Calling InitializeComponent creates the label, button and check box, and the check box
    ''' starts ticked, so clicks show the child-friendly row until the user or designer clears it.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Enables the control's BackColor to take transparent colours.
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
    End Sub

#Region "Member Vars"

    ''' <summary>
    ''' VB array bounds are upper indexes, so this holds 4 rows by 5 columns: rows 0 to 2 match the
    ''' eCategory values, and row 3 holds the child-friendly phrases.
    ''' </summary>
    Private m_sInsults(3, 4) As String ' Our array of insults

#End Region

#Region " Initialization "
    ''' <summary>
    ''' Members take the values 0, 1 and 2 and serve directly as the row index into m_sInsults, so a
    ''' new member would land on row 3.
    ''' </summary>
    Public Enum eCategory As Integer
        eShakespeare
        eStupid
        eMean
    End Enum

    Private Sub ctrlNetInsulter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Loading array with Insults
        ' Keeping it this way rather than
        ' storing in an outside source means the control remains stand alone

        m_sInsults(eCategory.eShakespeare, 0) = "[Thou art] a flesh monger, a fool, and a coward."
        m_sInsults(eCategory.eShakespeare, 1) = "Thou cullionly fly-bitten minnow!"
        m_sInsults(eCategory.eShakespeare, 2) = "Thou paunchy common-kissing blind-worm!"
        m_sInsults(eCategory.eShakespeare, 3) = "Rogue, thou hast liv'd too long."
        m_sInsults(eCategory.eShakespeare, 4) = "[Thou] foul defacer of God's handiwork."
        m_sInsults(eCategory.eStupid, 0) = "One bit short of a byte."
        m_sInsults(eCategory.eStupid, 1) = "A return with no GoSub."
        m_sInsults(eCategory.eStupid, 2) = "One boot stuck in the sand."
        m_sInsults(eCategory.eStupid, 3) = "One bun/donut short of a dozen."
        m_sInsults(eCategory.eStupid, 4) = "One card/marble shy of a full deck."
        m_sInsults(eCategory.eMean, 0) = "HE’D STEAL A DEAD FLY FROM A BLIND SPIDER."
        m_sInsults(eCategory.eMean, 1) = "HE TOLD HIS CHILDREN SANTA CLAUSE IS TOO OLD TO GET AROUND ANY MORE."
        m_sInsults(eCategory.eMean, 2) = "HE TAKES SPARROWS, DIPS THEM IN PEROXIDE, AND SELLS THEM AS CANARIES."
        m_sInsults(eCategory.eMean, 3) = "LOTS OF PEOPLE WOULD LOVE WORKING FOR HIM - IF THEY WERE GRAVE DIGGERS."
        m_sInsults(eCategory.eMean, 4) = "THE NEXT TIME YOU’LL MEET ANYONE LIKE HIM,IT WILL HAVE TO BE IN A NIGHTMARE."
        ' Row 3 has no eCategory name, so it is addressed by number here and in btnHit_Click.
        m_sInsults(3, 0) = "You've been good"
        m_sInsults(3, 1) = "It's bed time"
        m_sInsults(3, 2) = "It's teletubbie time"
        m_sInsults(3, 3) = "You want some chocolate"
        m_sInsults(3, 4) = "Can I get you a cola?"

    End Sub

#End Region

#Region "Properties"
    ' Now create a property, InsultCategory

    <CategoryAttribute("Misc"), _
     DefaultValueAttribute(0), _
                DescriptionAttribute("What kind of Insult do you want?")> Public Property InsultCategory() As eCategory
        ' Get and Set property of a control
        Get
            Return m_InsultCategory
        End Get
        Set(ByVal Value As eCategory)
            ' Only the stored value changes; it is read when the button is clicked, so a new
            ' category takes effect on the next click.
            m_InsultCategory = Value
        End Set
    End Property

    <CategoryAttribute("Misc"), _
     DefaultValueAttribute(True), _
                DescriptionAttribute("If children are watching no insults will be shown")> Public Property ChildrenWatching() As Boolean
        Get
            ' The value lives in the check box itself, so the property and the user's tick always
            ' agree; the default of True matches the designer's initial Checked state.
            Return cbChildren.Checked
        End Get
        Set(ByVal Value As Boolean)
            cbChildren.Checked = Value
        End Set
    End Property

#End Region

#Region "Variables"

    Private m_InsultCategory As eCategory


#End Region

    Private Sub btnHit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHit.Click
        ' Rnd returns a value from 0 up to but not including 1, so times 5 and floored gives 0 to
        ' 4, which matches the column bound; for example 0.73 * 5 = 3.65 becomes 3.
        Dim lIndex As Integer = Int(Rnd(1) * 5) ' get a random number

        ' Check if children are watching

        If cbChildren.Checked = True Then
            lblInsult.Text = m_sInsults(3, lIndex)
        Else
            ' The enum value is converted to its integer row, so eMean reads row 2.
            lblInsult.Text = m_sInsults(m_InsultCategory, lIndex)
        End If
    End Sub
End Class
