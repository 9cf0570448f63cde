Option Explicit On
Option Strict On

#Region " Imports "
Imports System.Configuration
#End Region


Namespace Cryptography.Configuration


    ''' <summary>
    ''' This class identifies the configuration section that is 
    ''' handled By this particular handler and specifies the 
    ''' handler To use With the section.
    ''' </summary>
    ''' <remarks>
    ''' The configuration section referred To by this handler
    ''' is "RALTENORKeyMgmtProviders". Under this section is 
    ''' the default provider for this section as well as all
    ''' the providers for this section.
    ''' </remarks>
    ''' <example>
    '''    '''
    '''    ' Config File
    '''    '  <RALTENORKeyMgmtProviders>
    '''    '    <clear/>
    '''    '    <add 
    '''    '      providerName="SQL2005Provider"
    '''    '      type="YourCompany.Cryptography.KeyManagement.RALTENORKeyMgmtProviders.SQL2005Provider"
    '''    '      assembly="RALTENORKeyMgmtProviders"
    '''    '      PublicLocation="Store=MY;Name=RALTENORKeystore;Location=LocalMachine;KeyName=RALTENORKey;Path=/RALTENORKeys/RALTENORKey/Public"
    '''    '      PrivateLocation="Store=MY;Name=RALTENORKeystore;Location=LocalMachine;KeyName=RALTENORKey;Path=/RALTENORKeys/RALTENORKey/Private"
    '''    '      connectionStringName="RALTENORKeys" 
    '''    '      keyTable="MyKeys"  
    '''    '      keyColumn="KeyRingXML" 
    '''    '      keyName="Default"
    '''    '      encrypted="True"
    '''    '    />
    '''    '  </RALTENORKeyMgmtProviders>
    '''    '
    '''    Section Handler
    '''    '<section
    '''    '  name="RALTENORKeyMgmtProviders" 
    '''    '  requirePermission="false" 
    '''    '  type="RALTENOR.Cryptography.Configuration.RALTENORKeyMgmtSectionHandler"
    '''    '/>
    '''    '
    ''' </example>
    Public Class RALTENORKeyMgmtSectionHandler
        Inherits ConfigurationSection

        #Region " Property Overrides "

        ''' <summary>
        ''' This property decorates the section handler 
        ''' Class with information about what it is
        ''' contains.
        ''' </summary>
        <ConfigurationPropertyAttribute("providers", IsDefaultCollection:=True)> _
        Public ReadOnly Property ConfigProviders() As RALTENORKeyMgmtConfigProviders
            Get
                ' IsDefaultCollection lets the add and clear elements sit directly inside the
                ' RALTENORKeyMgmtProviders element, with no providers wrapper element, as in the
                ' example above. The configuration system builds this collection while reading the
                ' section. Every access returns that same collection.
                Return CType(MyBase.Item("providers"), RALTENORKeyMgmtConfigProviders)
            End Get
        End Property

        #End Region

    End Class

End Namespace 'RALTENOR.Cryptography.Configuration
