''' <summary>
''' All behaviour comes from S10_m_premv.
''' </summary>
Public Class m_premv
    Inherits S10_m_premv

End Class
