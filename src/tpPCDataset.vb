Option Strict Off

Partial Class dstpNetwork
End Class

Namespace dstpNetworkTableAdapters

End Namespace

Namespace TPDataSetTableAdapters

End Namespace
