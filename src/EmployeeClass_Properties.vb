''' <summary>
''' Holds one employee record as a flat set of read/write properties, each backed by a private field
''' of the same name with a leading underscore. Nothing in the class validates, converts or derives
''' a value. The values fall into string details, two address groups prefixed Pre_ and Per_, a photo
''' as raw bytes, pay and deduction amounts as Double, two DateTime values and three Integer
''' members. No member calls another, so properties can be set in any order, and any member never
''' set keeps its type's default: Nothing for strings and the byte array, 0 for numbers.
''' </summary>
Public Class EmployeeClass_Properties

    ''' <summary>
    ''' Status accepts any string, including Nothing or empty. The class does not restrict it to a
    ''' set of values, so callers must agree on the exact spellings they store.
    ''' </summary>
    Public Property Status() As String
        Get
            Return _Status
        End Get
        Set(ByVal value As String)
            _Status = value
        End Set
    End Property
    Private _Status As String

    ''' <summary>
    ''' EmpId is text, so leading zeros or letters survive as entered. Two instances can hold the
    ''' same EmpId because the class defines no equality of its own, so instances compare by
    ''' reference.
    ''' </summary>
    Public Property EmpId() As String
        Get
            Return _EmpId
        End Get
        Set(ByVal value As String)
            _EmpId = value
        End Set
    End Property
    Private _EmpId As String

    Public Property SurName() As String
        Get
            Return _SurName
        End Get
        Set(ByVal value As String)
            _SurName = value
        End Set
    End Property
    Private _SurName As String

    Public Property FirstName() As String
        Get
            Return _FirstName
        End Get
        Set(ByVal value As String)
            _FirstName = value
        End Set
    End Property
    Private _FirstName As String

    ''' <summary>
    ''' Gender and MaritalStatus take any string with no fixed list, so comparisons must match the
    ''' stored spelling and case exactly.
    ''' </summary>
    Public Property Gender() As String
        Get
            Return _Gender
        End Get
        Set(ByVal value As String)
            _Gender = value
        End Set
    End Property
    Private _Gender As String
    ''' <summary>
    ''' DOJ and DOB are plain DateTime rather than Nullable, so an unset date reads as
    ''' DateTime.MinValue, not Nothing, and code that needs "no date" has to test for that value.
    ''' </summary>
    Public Property DOJ() As DateTime
        Get
            Return _DOJ
        End Get
        Set(ByVal value As DateTime)
            _DOJ = value
        End Set
    End Property
    Private _DOJ As DateTime

    Public Property DOB() As DateTime
        Get
            Return _DOB
        End Get
        Set(ByVal value As DateTime)
            _DOB = value
        End Set
    End Property
    Private _DOB As DateTime

    ''' <summary>
    ''' Age is stored on its own and nothing here computes it from DOB, so a caller that changes DOB
    ''' must also set Age or the two will disagree.
    ''' </summary>
    Public Property Age() As Double
        Get
            Return _Age
        End Get
        Set(ByVal value As Double)
            _Age = value
        End Set
    End Property
    Private _Age As Double

    Public Property MaritalStatus() As String
        Get
            Return _MaritalStatus
        End Get
        Set(ByVal value As String)
            _MaritalStatus = value
        End Set
    End Property
    Private _MaritalStatus As String

    ''' <summary>
    ''' Qualification, FatherName, ReferredBy and Designation are free text with no length limit or
    ''' trimming, so surrounding spaces are kept as given.
    ''' </summary>
    Public Property Qualification() As String
        Get
            Return _Qualification
        End Get
        Set(ByVal value As String)
            _Qualification = value
        End Set
    End Property
    Private _Qualification As String

    Public Property FatherName() As String
        Get
            Return _FatherName
        End Get
        Set(ByVal value As String)
            _FatherName = value
        End Set
    End Property
    Private _FatherName As String

    Public Property ReferredBy() As String
        Get
            Return _ReferredBy
        End Get
        Set(ByVal value As String)
            _ReferredBy = value
        End Set
    End Property
    Private _ReferredBy As String

    Public Property Designation() As String
        Get
            Return _Designation
        End Get
        Set(ByVal value As String)
            _Designation = value
        End Set
    End Property
    Private _Designation As String

    ''' <summary>
    ''' BondPeriod and TrainingPeriod are strings, so any units or format live in the text itself,
    ''' and arithmetic on them needs parsing first.
    ''' </summary>
    Public Property BondPeriod() As String
        Get
            Return _BondPeriod
        End Get
        Set(ByVal value As String)
            _BondPeriod = value
        End Set
    End Property
    Private _BondPeriod As String


    Public Property TrainingPeriod() As String
        Get
            Return _TrainingPeriod
        End Get
        Set(ByVal value As String)
            _TrainingPeriod = value
        End Set
    End Property
    Private _TrainingPeriod As String

    Public Property Remarks() As String
        Get
            Return _Remarks
        End Get
        Set(ByVal value As String)
            _Remarks = value
        End Set
    End Property
    Private _Remarks As String

    ''' <summary>
    ''' The Pre_ group has eight string members: DrNo, Street, City, State, PinCode, Email, PhoneNo
    ''' and MobileNo. Because they are strings, pin and phone values keep leading zeros and
    ''' separators exactly as entered.
    ''' </summary>
    Public Property Pre_DrNo() As String
        Get
            Return _Pre_DrNo
        End Get
        Set(ByVal value As String)
            _Pre_DrNo = value
        End Set
    End Property
    Private _Pre_DrNo As String


    Public Property Pre_Street() As String
        Get
            Return _Pre_Street
        End Get
        Set(ByVal value As String)
            _Pre_Street = value
        End Set
    End Property
    Private _Pre_Street As String

    Public Property Pre_City() As String
        Get
            Return _Pre_City
        End Get
        Set(ByVal value As String)
            _Pre_City = value
        End Set
    End Property
    Private _Pre_City As String

    Public Property Pre_State() As String
        Get
            Return _Pre_State
        End Get
        Set(ByVal value As String)
            _Pre_State = value
        End Set
    End Property
    Private _Pre_State As String

    Public Property Pre_PinCode() As String
        Get
            Return _Pre_PinCode
        End Get
        Set(ByVal value As String)
            _Pre_PinCode = value
        End Set
    End Property
    Private _Pre_PinCode As String

    Public Property Pre_Email() As String
        Get
            Return _Pre_Email
        End Get
        Set(ByVal value As String)
            _Pre_Email = value
        End Set
    End Property
    Private _Pre_Email As String

    Public Property Pre_PhoneNo() As String
        Get
            Return _Pre_PhoneNo
        End Get
        Set(ByVal value As String)
            _Pre_PhoneNo = value
        End Set
    End Property
    Private _Pre_PhoneNo As String

    Public Property Pre_MobileNo() As String
        Get
            Return _Pre_MobileNo
        End Get
        Set(ByVal value As String)
            _Pre_MobileNo = value
        End Set
    End Property
    Private _Pre_MobileNo As String

    ''' <summary>
    ''' The Per_ group has only four members, DrNo, Street, City and State, with no pin, email or
    ''' phone counterparts, so copying Pre_ into Per_ carries just those four values.
    ''' </summary>
    Public Property Per_DrNo() As String
        Get
            Return _Per_DrNo
        End Get
        Set(ByVal value As String)
            _Per_DrNo = value
        End Set
    End Property
    Private _Per_DrNo As String

    Public Property Per_Street() As String
        Get
            Return _Per_Street
        End Get
        Set(ByVal value As String)
            _Per_Street = value
        End Set
    End Property
    Private _Per_Street As String

    Public Property Per_City() As String
        Get
            Return _Per_City
        End Get
        Set(ByVal value As String)
            _Per_City = value
        End Set
    End Property
    Private _Per_City As String

    Public Property Per_State() As String
        Get
            Return _Per_State
        End Get
        Set(ByVal value As String)
            _Per_State = value
        End Set
    End Property
    Private _Per_State As String

    ''' <summary>
    ''' Photo stores the array reference it is given; neither the getter nor the setter copies it,
    ''' so changing the array's bytes later changes what this object returns.
    ''' </summary>
    Public Property Photo() As Byte()
        Get
            Return _Photo
        End Get
        Set(ByVal value As Byte())
            _Photo = value
        End Set
    End Property
    Private _Photo As Byte()

    ''' <summary>
    ''' AppointmentSalary and PayPerMonth are separate Doubles, linked neither to each other nor to
    ''' the component amounts below; any relation between them is kept by the caller.
    ''' </summary>
    Public Property AppointmentSalary() As Double
        Get
            Return _AppointmentSalary
        End Get
        Set(ByVal value As Double)
            _AppointmentSalary = value
        End Set
    End Property
    Private _AppointmentSalary As Double

    Public Property PayPerMonth() As Double
        Get
            Return _PayPerMonth
        End Get
        Set(ByVal value As Double)
            _PayPerMonth = value
        End Set
    End Property
    Private _PayPerMonth As Double

    ''' <summary>
    ''' AccountNo is a string, so long digit runs keep every digit and any leading zeros, which a
    ''' numeric type would not.
    ''' </summary>
    Public Property AccountNo() As String
        Get
            Return _AccountNo
        End Get
        Set(ByVal value As String)
            _AccountNo = value
        End Set
    End Property
    Private _AccountNo As String

    ''' <summary>
    ''' Type holds any string; the class does not check it against Employee_Types rows or tie it to
    ''' them.
    ''' </summary>
    Public Property Type() As String
        Get
            Return _Type
        End Get
        Set(ByVal value As String)
            _Type = value
        End Set
    End Property
    Private _Type As String

    ''' <summary>
    ''' Basic, Hra, TA, SplPay and Allowence are independent Doubles and the class keeps no total,
    ''' so any sum is computed by the caller. For example, Basic 10000 and Hra 4000 with the others
    ''' unset add up to 14000.
    ''' </summary>
    Public Property Basic() As Double
        Get
            Return _Basic
        End Get
        Set(ByVal value As Double)
            _Basic = value
        End Set
    End Property
    Private _Basic As Double

    Public Property Hra() As Double
        Get
            Return _Hra
        End Get
        Set(ByVal value As Double)
            _Hra = value
        End Set
    End Property
    Private _Hra As Double

    Public Property TA() As Double
        Get
            Return _TA
        End Get
        Set(ByVal value As Double)
            _TA = value
        End Set
    End Property
    Private _TA As Double

    Public Property SplPay() As Double
        Get
            Return _SplPay
        End Get
        Set(ByVal value As Double)
            _SplPay = value
        End Set
    End Property
    Private _SplPay As Double


    Public Property Allowence() As Double
        Get
            Return _Allowence
        End Get
        Set(ByVal value As Double)
            _Allowence = value
        End Set
    End Property
    Private _Allowence As Double

    ''' <summary>
    ''' ProfTax, IncomeTax, ESI, LIC, ProvFund and OtherDeduction are also independent Doubles, none
    ''' derived from the amounts above, so each adds nothing to a sum until it is set.
    ''' </summary>
    Public Property ProfTax() As Double
        Get
            Return _ProfTax
        End Get
        Set(ByVal value As Double)
            _ProfTax = value
        End Set
    End Property
    Private _ProfTax As Double

    Public Property IncomeTax() As Double
        Get
            Return _IncomeTax
        End Get
        Set(ByVal value As Double)
            _IncomeTax = value
        End Set
    End Property
    Private _IncomeTax As Double

    Public Property ESI() As Double
        Get
            Return _ESI
        End Get
        Set(ByVal value As Double)
            _ESI = value
        End Set
    End Property
    Private _ESI As Double

    Public Property LIC() As Double
        Get
            Return _LIC
        End Get
        Set(ByVal value As Double)
            _LIC = value
        End Set
    End Property
    Private _LIC As Double

    Public Property ProvFund() As Double
        Get
            Return _ProvFund
        End Get
        Set(ByVal value As Double)
            _ProvFund = value
        End Set
    End Property
    Private _ProvFund As Double


    Public Property OtherDeduction() As Double
        Get
            Return _OtherDeduction
        End Get
        Set(ByVal value As Double)
            _OtherDeduction = value
        End Set
    End Property
    Private _OtherDeduction As Double

    ''' <summary>
    ''' CL, SL and EL accept any Integer, including negatives, because the setters do not check
    ''' ranges.
    ''' </summary>
    Public Property CL() As Integer
        Get
            Return _CL
        End Get
        Set(ByVal value As Integer)
            _CL = value
        End Set
    End Property
    Private _CL As Integer


    Public Property SL() As Integer
        Get
            Return _SL
        End Get
        Set(ByVal value As Integer)
            _SL = value
        End Set
    End Property
    Private _SL As Integer

    Public Property EL() As Integer
        Get
            Return _EL
        End Get
        Set(ByVal value As Integer)
            _EL = value
        End Set
    End Property
    Private _EL As Integer

End Class
