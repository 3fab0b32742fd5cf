<?xml version="1.0" encoding="utf-8"?>
<AlsarenParameters>
  <intermediateCulturesParameters>
    <IntermediateCultureParameters>
      <name>Sol nu</name>
      <cost>
        <name>coûts d'implantation</name>
        <value>0</value>
        <unit>€/ha</unit>
        <isItkParameter>false</isItkParameter>
      </cost>
    </IntermediateCultureParameters>
  </intermediateCulturesParameters>
  <intermediateCultureIftCosts>
    <IftIntermediateCultureParameter>
      <programType>IFT herbicide</programType>
      <cost>
        <name>coût de l'unité d'IFT</name>
        <value>0</value>
        <unit>€/ha/unité d'IFT</unit>
        <isItkParameter>false</isItkParameter>
      </cost>
    </IftIntermediateCultureParameter>
  </intermediateCultureIftCosts>
  <worksMaterialsParameters_SoilWork>
    <WorkMaterialParameters>
      <workName>Labour</workName>
    </WorkMaterialParameters>
    <WorkMaterialParameters>
      <workName>Décompactage</workName>
    </WorkMaterialParameters>
    <WorkMaterialParameters>
      <workName>Rouleau</workName>
    </WorkMaterialParameters>
    <WorkMaterialParameters>
      <workName>Travail superficiel sans labour</workName>
    </WorkMaterialParameters>
  </worksMaterialsParameters_SoilWork>
  <worksMaterialsParameters_seedling>
    <WorkMaterialParameters>
      <workName>sans objet</workName>
      <materialName>sans objet</materialName>
      <CMMO>
        <name>CMMO</name>
        <value>0</value>
        <unit>€/ha</unit>
        <isItkParameter>false</isItkParameter>
      </CMMO>
      <NRJcost>
        <name>Coûts NRJ</name>
        <value>0</value>
        <unit>GJ/ha</unit>
        <isItkParameter>false</isItkParameter>
      </NRJcost>
      <workingTime>
        <name>Temps de passage</name>
        <value>0</value>
        <unit>h/ha</unit>
        <isItkParameter>false</isItkParameter>
      </workingTime>
    </WorkMaterialParameters>
  </worksMaterialsParameters_seedling>
  <worksMaterialsParameters_MecanicalWorks>
    <WorkMaterialParameters>
      <workName>Bineuse</workName>
    </WorkMaterialParameters>
    <WorkMaterialParameters>
      <workName>Herse</workName>
    </WorkMaterialParameters>
    <WorkMaterialParameters>
      <workName>Houe rotative</workName>
    </WorkMaterialParameters>
  </worksMaterialsParameters_MecanicalWorks>
  <worksMaterialsParameters_Spreaders>
    <WorkMaterialParameters>
      <workName>Epandage engrais minéral</workName>
    </WorkMaterialParameters>
    <WorkMaterialParameters>
      <workName>Epandage fumier</workName>
    </WorkMaterialParameters>
    <WorkMaterialParameters>
      <workName>Epandage lisier</workName>
    </WorkMaterialParameters>
  </worksMaterialsParameters_Spreaders>
  <worksMaterialsParameters_Spray>
    <WorkMaterialParameters>
      <workName>Pulvérisation</workName>
    </WorkMaterialParameters>
  </worksMaterialsParameters_Spray>
  <worksMaterialsParameters_Harvest>
    <WorkMaterialParameters>
      <workName>Récolte 'foin'</workName>
    </WorkMaterialParameters>
    <WorkMaterialParameters>
      <workName>Récolte 'ensilage'</workName>
    </WorkMaterialParameters>
    <WorkMaterialParameters>
      <workName>Fauche/entretien</workName>
    </WorkMaterialParameters>
  </worksMaterialsParameters_Harvest>
  <worksMaterialsParameters_Grinding>
    <WorkMaterialParameters>
      <workName>Broyage</workName>
    </WorkMaterialParameters>
  </worksMaterialsParameters_Grinding>
  <fertilizerParameters>
    <FertilizerParameters>
      <name>engrais N – référence ammonitrate</name>
    </FertilizerParameters>
    <FertilizerParameters>
      <name>engrais P – référence superphosphate</name>
    </FertilizerParameters>
    <FertilizerParameters>
      <name>engrais K – référence chlorure de potasse</name>
    </FertilizerParameters>
  </fertilizerParameters>
</AlsarenParameters>