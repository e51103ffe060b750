CU Einstellungen
[COM_Port]#|#
[Lizenz]#|#
