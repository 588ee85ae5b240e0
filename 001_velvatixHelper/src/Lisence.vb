Public Module velvatixHash
    Public Function Hash(ByVal txt As String) As String
        Return Crypto.Hash(txt)
    End Function
End Module

Public Class Lisencing
    Private _lisence As Object
    ''' <summary>
    ''' Generate Default Lisence
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        _lisence = _
                <License>
                    <LA>
                        <row>velvatix.BO.LA.JE</row>
                        <row>velvatix.BO.LA.JQ</row>
                        <row>velvatix.BO.LA.JL</row>
                        <row>velvatix.BO.LA.AQ</row>
                        <row>velvatix.BO.LA.AL</row>
                        <row>velvatix.BO.LA.LQ</row>
                        <row>velvatix.BO.LA.JH</row>
                        <row>velvatix.BO.LA.JI</row>
                        <row>velvatix.BO.CO</row>
                        <row>velvatix.BO.LA.DRQ</row>
                        <row>velvatix.BO.LA.CRQ</row>
                    </LA>
                    <FA>
                        <row>velvatix.BO.FA.AR</row>
                        <row>velvatix.BO.FA.ART</row>
                        <row>velvatix.BO.FA.AA</row>
                        <row>velvatix.BO.FA.AB</row>
                        <row>velvatix.BO.FA.AD</row>
                        <row>velvatix.BO.FA.CD</row>
                        <row>velvatix.BO.FA.DI</row>
                        <row>velvatix.BO.FA.SQ</row>
                        <row>velvatix.BO.FA.SL</row>
                        <row>velvatix.BO.FA.SR</row>
                        <row>velvatix.BO.FA.RG</row>
                    </FA>
                    <PI>
                        <row>velvatix.BO.PI.M</row>
                        <row>velvatix.BO.PI.MI</row>
                        <row>velvatix.BO.PI.ITP</row>
                        <row>velvatix.BO.PI.BOM</row>
                        <row>velvatix.BO.PI.MQ</row>
                        <row>velvatix.BO.PI.ML</row>
                        <row>velvatix.BO.PI.IQ</row>
                        <row>velvatix.BO.PI.IL</row>
                        <row>velvatix.BO.PI.NQ</row>
                    </PI>
                    <HR>
                        <row>velvatix.BO.HR.EMP</row>
                        <row>velvatix.BO.HR.EHR</row>
                        <row>velvatix.BO.HR.EEV</row>
                        <row>velvatix.BO.HR.ELC</row>
                        <row>velvatix.BO.HR.EVT</row>
                        <row>velvatix.BO.HR.TSH</row>
                        <row>velvatix.BO.HR.TSM</row>
                        <row>velvatix.BO.HR.EPR</row>
                        <row>velvatix.BO.HR.EPI</row>
                    </HR>
                </License>
    End Sub


    Public Sub CheckUserLogin(ByVal SecurityKey As String)


    End Sub
End Class
