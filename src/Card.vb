' Holds one playing card's suit, its numeric value and a dealt flag. The value is stored as text,
' converted with CStr on set and CInt on get. CalcOdds sets AlreadyDealt so that a card is not
' drawn twice in one deal.
Option Strict On
Option Explicit On 
Public Class Card
    Inherits Object
    Private mSuit As Suit 
    Private mValue As String
    Private mCardValue As CardValue 
    Private mAlreadyDealt As Boolean
    Public Shared count As Integer

    Public Property Suit() As Suit 
      Get
            Return mSuit
        End Get
      Set(ByVal Value As Suit)
            mSuit = Value
        End Set
    End Property

    Public Property Value() As Integer
      Get
            Return CInt(mValue)
        End Get
      Set(ByVal Value As Integer)
            mValue = CStr(Value)
        End Set
    End Property

    Public Property AlreadyDealt() As Boolean
        Get
            Return mAlreadyDealt
        End Get
        Set(ByVal Value As Boolean)
            mAlreadyDealt = Value
        End Set
    End Property

    Public Sub New()

        MyBase.New()

    End Sub

End Class
